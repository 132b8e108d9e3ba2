' FixVar replaces one numbered placeholder in a RichTextBox with a value taken from the current
' recordset row or looked up in the database through MisCon. The two digits after the marker
' character choose the variable. Some markers carry an extra index digit or digits, and any blanks
' that follow a marker widen the span being replaced. FixVarQuery builds the parameterized
' commands for the lookups, which the single Rs recordset runs one at a time. The value is padded
' to the marker's width, and then the first case-sensitive match of the marker text is
' overwritten. Results also depend on the shared Sdate, the Codes layout table and the helpers
' LoadDtComp, GetApodoxes and CntDaysHours.
Option Strict Off
Option Explicit On

Imports ADODB
Imports VB = Microsoft.VisualBasic
Imports Microsoft.Win32
Partial Module Lbmodule


    ''' <summary>
    ''' Each value becomes an unnamed adVarWChar input parameter in the order given, matching the ?
    ''' placeholders by position. The size is at least 1, so an empty value still gets a non-zero
    ''' length.
    ''' </summary>
    Private Function FixVarQuery(ByVal Sql As String, ByVal ParamArray Values() As String) As ADODB.Command
        Dim Cmd As New ADODB.Command
        Cmd.ActiveConnection = MisCon
        Cmd.CommandText = Sql
        For Each Value As String In Values
            Cmd.Parameters.Append(Cmd.CreateParameter("", DataTypeEnum.adVarWChar, ParameterDirectionEnum.adParamInput, Math.Max(Len(Value), 1), Value))
        Next
        Return Cmd
    End Function

    ''' <summary>
    ''' Position is the 1-based index of the marker's first character in Rkeim.Text. RstRslt must
    ''' already be on the row to print, and Rkeim's text is edited in place.
    ''' </summary>
    Public Sub FixVar(ByVal RstRslt As ADODB.Recordset, ByVal Rkeim As RichTextBox, ByVal Position As Integer)
        Dim i, j, k, pointsonly, fillwith As Integer
        Dim var As String
        Dim startVar As Short
        Dim textLen, endVar As Integer
        Dim wage As Integer
        Dim Rs As New ADODB.Recordset
        Dim days As Byte
        Dim div As Single


        ' fillwith counts the characters to replace and pointsonly is the marker's own width: the
        ' marker character plus two digits, or plus a two-digit month for 59, or plus a one-digit
        ' day for 60.
        fillwith = 3
        pointsonly = 3
        ' A non-numeric pair gives 0, which matches no case, so the marker is overwritten with
        ' spaces.
        startVar = Val(VB.Mid(Rkeim.Text, Position + 1, 2))
        If startVar = 59 Then fillwith = 5 : pointsonly = 5
        If startVar = 60 Then fillwith = 4 : pointsonly = 4
        textLen = Len(Rkeim.Text)

        ' Each blank directly after the marker widens the replaced span. For example, a
        ' 3-character marker at Position 10 followed by four blanks checks positions 13 to 16 and
        ' ends with fillwith = 7.
        k = Position + pointsonly
        For j = k To textLen
            If VB.Mid(Rkeim.Text, j, 1) = " " Then
                fillwith = fillwith + 1
            Else
                Exit For
            End If
        Next j

        ' Several cases index from the end of the field list, so they depend on the trailing
        ' column layout. Case 2 reads Count-7 and case 8 reads the last field. Case 19 reads
        ' Count-17 and case 28 reads Count-8.
        Select Case startVar
            Case 1
                var = VB.Format(Sdate, "dd/MM/yyyy")
            Case 2 To 8
                var = Trim(RstRslt.Fields(RstRslt.Fields.Count - 9 + startVar).Value)
            Case 9
                var = Trim(RstRslt.Fields(RstRslt.Fields.Count - 24).Value)
            Case 10
                var = Trim(RstRslt.Fields(RstRslt.Fields.Count - 23).Value)
            Case 19 To 23, 25, 26, 28
                var = Trim(RstRslt.Fields(RstRslt.Fields.Count - 36 + startVar).Value)
            Case 24
                var = Trim(VB.Mid(RstRslt.Fields(RstRslt.Fields.Count - 12).Value, 5, 10))
            Case 27
                ' Rs is reused by every lookup case and closed before the Select ends. The keyset
                ' cursor makes RecordCount a real count, so testing > 0 tells whether a row came
                ' back.
                Rs.Open(FixVarQuery("Select Iper From Ika Where Icode=?", Trim(RstRslt.Fields(RstRslt.Fields.Count - 9).Value)), , CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
                If Rs.RecordCount > 0 Then
                    var = Trim(Rs.Fields(0).Value)
                End If
                Rs.Close()

            Case 29
                var = RstRslt.Fields(38).Value
            Case 30 To 32
                var = Trim(RstRslt.Fields(startVar - 29).Value)
            Case 33
                var = Trim(RstRslt.Fields(5).Value)
            Case 34
                var = Trim(RstRslt.Fields(7).Value)
            Case 35
                var = Trim(RstRslt.Fields(10).Value) & " " & Trim(RstRslt.Fields(11).Value)
            Case 36
                var = Trim(RstRslt.Fields(12).Value)
            Case 37
                var = Trim(RstRslt.Fields(13).Value)
            Case 38
                var = Trim(RstRslt.Fields(8).Value)
            Case 39
                var = Trim(VB.Mid(RstRslt.Fields(61).Value, 1, 10))
            Case 40
                var = ""
                ' The Codes key is a two-digit prefix plus the code, and only the slice given by
                ' the matching Codes entry's FldStart(0) and FldLen(0) is kept. Prefixes "00" to
                ' "04" pair with Codes(0) to Codes(4) in cases 55, 40, 46, 68 and 63.
                Rs.Open(FixVarQuery("Select Cline From Codes Where Ccode=?", "01" & Trim(RstRslt.Fields(125).Value)), , CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
                If Rs.RecordCount > 0 Then
                    var = VB.Mid(Rs.Fields(0).Value, Codes(1).FldStart(0), Codes(1).FldLen(0))
                End If
                Rs.Close()
            Case 41
                var = ""
                Rs.Open(FixVarQuery("Select Top 1 Dpros From ErgDates Where Ccode=? And Ecode=? Order By Dpros Desc", Trim(RstRslt.Fields(0).Value), Trim(RstRslt.Fields(1).Value)), , CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
                If Rs.RecordCount > 0 Then
                    ' The stored value is read as YYYYMMDD and rearranged as DD/MM/YYYY from
                    ' characters 7-8, 5-6 and 1-4.
                    var = Mid(Rs.Fields(0).Value, 7, 2) & "/" & Mid(Rs.Fields(0).Value, 5, 2) & "/" & Mid(Rs.Fields(0).Value, 1, 4)
                End If
                Rs.Close()
            Case 42
                var = ""
                ' Count(*) always returns one row, so its field is read without a RecordCount
                ' check. The latest Dapol is shown only when no row for this pair has a blank
                ' Dapol, and otherwise var stays empty.
                Rs.Open(FixVarQuery("Select Count(*) From ErgDates Where Ccode=? And Ecode=? And Ltrim(Dapol)=''", Trim(RstRslt.Fields(0).Value), Trim(RstRslt.Fields(1).Value)), , CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
                i = Rs.Fields(0).Value
                Rs.Close()
                If i = 0 Then
                    Rs.Open(FixVarQuery("Select Top 1 Dapol From ErgDates Where Ccode=? And Ecode=? Order By Dapol Desc", Trim(RstRslt.Fields(0).Value), Trim(RstRslt.Fields(1).Value)), , CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
                    If Rs.RecordCount > 0 Then
                        var = Mid(Rs.Fields(0).Value, 7, 2) & "/" & Mid(Rs.Fields(0).Value, 5, 2) & "/" & Mid(Rs.Fields(0).Value, 1, 4)
                    End If
                    Rs.Close()
                End If
            Case 43
                var = Trim(RstRslt.Fields(43).Value)
            Case 44 'Liqmisthos
                ' LoadDtComp runs for the row's first field and the year of Sdate before
                ' GetApodoxes.
                LoadDtComp(RstRslt.Fields(0).Value, Year(Sdate))
                GetApodoxes(RstRslt, Year(Sdate), 0, Month(Sdate), 0, RstRslt.Fields(58).Value, "", "", 0, 0, 0, "", "", wage)
                ' wage is treated as hundredths, so 123456 formats as 1,234.56.
                var = VB.Format(wage / 100, "#,###,##0.00")
            Case 45
                If RstRslt.Fields(19).Value = 0 Then
                    ' Each pair of alternative labels here and in cases 53 and 57 has the same
                    ' length, so the printed width does not depend on which branch runs.
                    var = "Εγγαμος"
                Else
                    var = "Αγαμος "
                End If
            Case 46
                var = ""
                If Trim(RstRslt.Fields(30).Value) <> "" Then
                    Rs.Open(FixVarQuery("Select Cline From Codes Where Ccode=?", "02" & Trim(RstRslt.Fields(30).Value)), , CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
                    If Rs.RecordCount > 0 Then
                        var = VB.Mid(Rs.Fields(0).Value, Codes(2).FldStart(0), Codes(2).FldLen(0))
                    End If
                    Rs.Close()
                End If
            Case 47
                var = Trim(RstRslt.Fields(49).Value)
            Case 48
                var = ""
                Rs.Open(FixVarQuery("Select Yaddr,Ycity From Ypo Where Ccode=? And Ycode=?", Trim(RstRslt.Fields(0).Value), Trim(RstRslt.Fields(40).Value)), , CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
                If Rs.RecordCount > 0 Then
                    var = Trim(Rs.Fields(0).Value) & " " & Trim(Rs.Fields(1).Value)
                End If
                Rs.Close()
            Case 49
                ' The first label is chosen when either of the two fields is zero.
                If RstRslt.Fields(87).Value = 0 Or RstRslt.Fields(88).Value = 0 Then
                    var = "Μερική"
                Else
                    var = "Πλήρης"
                End If
            Case 50
                var = Trim(RstRslt.Fields(44).Value)
            Case 51
                ' Field 18 is split 2/2/4 with slashes between the parts.
                var = VB.Mid(RstRslt.Fields(18).Value, 1, 2) & "/" & VB.Mid(RstRslt.Fields(18).Value, 3, 2) & "/" & VB.Mid(RstRslt.Fields(18).Value, 5, 4)
            Case 52
                var = Trim(RstRslt.Fields(9).Value)
            Case 53
                If RstRslt.Fields(20).Value = 0 Then
                    var = "Αρρεν"
                Else
                    var = "Θήλυ "
                End If
            Case 54
                var = RstRslt.Fields(45).Value
            Case 55
                var = ""
                If Trim(RstRslt.Fields(16).Value) <> "" Then
                    Rs.Open(FixVarQuery("Select Cline From Codes Where Ccode=?", "00" & Trim(RstRslt.Fields(16).Value)), , CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
                    If Rs.RecordCount > 0 Then
                        var = VB.Mid(Rs.Fields(0).Value, Codes(0).FldStart(0), Codes(0).FldLen(0))
                    End If
                    Rs.Close()
                End If
            Case 56
                ' The field is divided by 300 and shown with two decimals, so 450 gives 1.50.
                var = Trim(VB.Format(RstRslt.Fields(91).Value / 300, "##0.00"))
            Case 57
                If RstRslt.Fields(66).Value = 0 Then
                    var = "Νέος   "
                Else
                    var = "Παλαιός"
                End If
            Case 58
                var = ""
                If Trim(RstRslt.Fields(75).Value) <> "" And Trim(RstRslt.Fields(76).Value) <> "" Then
                    Rs.Open(FixVarQuery("Select Top 1 Sper From Symb Where Scode=? And Spin=?", Trim(RstRslt.Fields(75).Value), Trim(RstRslt.Fields(76).Value)), , CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
                    If Rs.RecordCount > 0 Then
                        var = Trim(Rs.Fields(0).Value)
                    End If
                    Rs.Close()
                End If
            Case 59
                ' Field 60 holds twelve 4-character codes, and the two digits after "59" pick one.
                ' Month 3 reads characters 9 to 12. A month outside 1 to 12 leaves var empty, so
                ' the marker becomes blanks.
                i = Val(VB.Mid(Rkeim.Text, Position + 3, 2))
                If i >= 1 And i <= 12 Then
                    Rs.Open(FixVarQuery("Select Tper From Tam Where Tcode=?", Trim(VB.Mid(RstRslt.Fields(60).Value, (i - 1) * 4 + 1, 4))), , CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
                    If Rs.RecordCount > 0 Then
                        var = Trim(Rs.Fields(0).Value)
                    End If
                    Rs.Close()
                End If
            Case 60
                i = Val(VB.Mid(Rkeim.Text, Position + 3, 1))
                If i >= 1 And i <= 7 Then
                    Rs.Open(FixVarQuery("Select Oores From Orario Where Ocode=?", Trim(RstRslt.Fields(65).Value)), , CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
                    If Rs.RecordCount > 0 Then
                        ' Oores keeps 10 characters per day in its first 70 and a second block 70
                        ' characters further on. Day 2 yields the 5-character pieces at 11, 16, 81
                        ' and 86.
                        var = VB.Mid(Rs.Fields(0).Value, (i - 1) * 10 + 1, 5) & " " & VB.Mid(Rs.Fields(0).Value, (i - 1) * 10 + 6, 5) & " " & VB.Mid(Rs.Fields(0).Value, (i - 1) * 10 + 71, 5) & " " & VB.Mid(Rs.Fields(0).Value, (i - 1) * 10 + 76, 5)
                    End If
                    Rs.Close()
                End If
            Case 61
                days = 0
                div = 0
                Rs.Open(FixVarQuery("Select Oores,OdialOres,Odial,OdialIncl From Orario Where Ocode=?", Trim(RstRslt.Fields(65).Value)), , CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
                If Rs.RecordCount > 0 Then
                    ' days and div are read only after this call. Case 61 prints days and case 62
                    ' prints div, and both stay 0 when the schedule code is not found.
                    CntDaysHours(days, div, Rs.Fields(0).Value, RstRslt.Fields(153).Value, Rs.Fields(1).Value, Rs.Fields(2).Value, Rs.Fields(3).Value = 1)
                End If
                Rs.Close()
                var = days
            Case 62
                days = 0 'ημέρες
                div = 0 'ημεροδιανεμείν
                Rs.Open(FixVarQuery("Select Oores,OdialOres,Odial,OdialIncl From Orario Where Ocode=?", Trim(RstRslt.Fields(65).Value)), , CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
                If Rs.RecordCount > 0 Then
                    CntDaysHours(days, div, Rs.Fields(0).Value, RstRslt.Fields(153).Value, Rs.Fields(1).Value, Rs.Fields(2).Value, Rs.Fields(3).Value = 1)
                End If
                Rs.Close()
                var = VB.Format(div, "##0.00")

            Case 63
                var = ""
                If Trim(RstRslt.Fields(95).Value) <> "" Then
                    Rs.Open(FixVarQuery("Select Cline From Codes Where Ccode=?", "04" & Trim(RstRslt.Fields(95).Value)), , CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
                    If Rs.RecordCount > 0 Then
                        var = VB.Mid(Rs.Fields(0).Value, Codes(4).FldStart(0), Codes(4).FldLen(0))
                    End If
                    Rs.Close()
                End If

            Case 64
                ' Cases 64 and 65 assign only when field 95 is non-blank. Otherwise var keeps no
                ' value and the marker is blanked.
                If Trim(RstRslt.Fields(95).Value) <> "" Then var = RstRslt.Fields(97).Value & "/" & RstRslt.Fields(99).Value
            Case 65
                If Trim(RstRslt.Fields(95).Value) <> "" Then var = RstRslt.Fields(98).Value & "/" & RstRslt.Fields(100).Value
            Case 66
                var = RstRslt.Fields(50).Value
            Case 67
                var = RstRslt.Fields(14).Value
            Case 68
                var = ""
                Rs.Open(FixVarQuery("Select Cline From Codes Where Ccode=?", "03" & Trim(RstRslt.Fields(17).Value)), , CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
                If Rs.RecordCount > 0 Then
                    var = VB.Mid(Rs.Fields(0).Value, Codes(3).FldStart(0), Codes(3).FldLen(0))
                End If
                Rs.Close()
            Case 69
                var = Trim(VB.Mid(RstRslt.Fields(61).Value, 11, 10))
            Case 70
                var = Trim(RstRslt.Fields(62).Value)
            Case 71
                var = Trim(RstRslt.Fields(55).Value)
            Case 72
                var = Trim(RstRslt.Fields(56).Value)
            Case 73
                ' Only the values 0 to 6 map to a label, and any other value leaves var empty.
                Select Case RstRslt.Fields(58).Value
                    Case 0
                        var = "Ημερομίσθιος"
                    Case 1
                        var = "Υπάλληλος"
                    Case 2
                        var = "Ωρομισθιος"
                    Case 3
                        var = "Ελεύθ.Επαγ/τίας"
                    Case 4
                        var = "Αμοιβές Δ.Σ."
                    Case 5
                        var = "Τρίτοι"
                    Case 6
                        var = "Φασόν"
                End Select
            Case 80
                var = Trim(RstRslt.Fields(RstRslt.Fields.Count - 19).Value)
            Case 81
                var = Trim(RstRslt.Fields(RstRslt.Fields.Count - 18).Value)
            Case 90 To 92
                var = Trim(RstRslt.Fields(RstRslt.Fields.Count - 22 + startVar - 90).Value)
            Case 93
                var = ""
                ' The lookup goes through two tables: the PerCode found in Ypo is the key into
                ' KalPer.
                Rs.Open(FixVarQuery("Select PerCode From Ypo Where Ccode=? And Ycode=?", Trim(RstRslt.Fields(0).Value), Trim(RstRslt.Fields(40).Value)), , CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
                If Rs.RecordCount > 0 Then
                    var = Trim(Rs.Fields(0).Value)
                End If
                Rs.Close()
                If var <> "" Then
                    Rs.Open(FixVarQuery("Select PerPer From KalPer Where PerCode=?", var), , CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
                    If Rs.RecordCount > 0 Then
                        var = Trim(Rs.Fields(0).Value)
                    Else
                        ' Clearing here keeps the intermediate PerCode from being printed when
                        ' KalPer has no match.
                        var = ""
                    End If
                    Rs.Close()
                End If
        End Select

        endVar = Len(var)
        ' A value shorter than the marker is padded so the marker is always fully covered. For
        ' example, "7" with pointsonly 3 becomes "7  " and endVar becomes 3.
        If endVar <= pointsonly - 1 Then
            var = var & Space(pointsonly - Len(var))
            endVar = pointsonly
        End If
        ' The replaced span never exceeds the value's length. With fillwith 7 and the value "AB"
        ' padded to 3 characters, only the marker is replaced and the four blanks after it remain.
        ' A value longer than fillwith replaces fillwith characters and pushes the following text
        ' to the right.
        If fillwith > endVar Then fillwith = endVar

        ' Find selects the first case-sensitive match of the marker text anywhere in the box (Mono's
        ' only returns it), and SelectedText replaces that selection. With no match nothing is written.
        k = Rkeim.Find(Mid(Rkeim.Text, Position, fillwith), 0, Len(Rkeim.Text), RichTextBoxFinds.MatchCase)
        If k <> -1 Then
            ' Find returns a 0-based index, which Select uses directly. The span selected is
            ' fillwith characters, while the text written is endVar characters.
            Rkeim.Select(k, fillwith)
            Rkeim.SelectedText = VB.Mid(var, 1, endVar)
        End If
        Rs = Nothing

    End Sub

End Module
