' Reassigns the kind code CodKin for the current row of an ADODB recordset by running a fixed
' series of independent rules over that row's fields, so a later matching rule overrides an
' earlier one. Most rules key on field 14, a code that is usually trimmed, and on field 5, a small
' integer that picks the target value. Eapod chooses between two values when field 5 is 7. A final
' rule fires only when no earlier rule changed CodKin, and only for ProgEpid "0001" rows inside
' the period bounded by EpidDt. The caller's CodKin is updated in place, and the recordset is only
' read.
Partial Module LbEktyp
    ''' <summary>
    ''' RstRslt must be positioned on a row with at least 26 fields, and EpidDt must always have
    ''' indices 0 and 1 because the last condition reads both. Eapod is used as a Boolean, so any
    ''' nonzero value counts as true.
    ''' </summary>
    Private Sub FixCodKin(ByRef RstRslt As ADODB.Recordset, ByRef CodKin As String, ByVal Eapod As Int32, ByVal ProgEpid As String, ByRef EpidDt() As Date)
        Dim OldCodKin As String

        ' Kept so the last rule can tell whether any earlier rule assigned CodKin; a rule that
        ' sets the value CodKin already held also counts as no change.
        OldCodKin = CodKin

        ' These checks read two fields located by offset from the end of the field list, so they
        ' follow the row's trailing columns rather than a fixed index; the first two also require
        ' field 5 to equal 0.
        If RstRslt.Fields(RstRslt.Fields.Count - 26).Value = "0620" And RstRslt.Fields(RstRslt.Fields.Count - 25).Value = "000401" And RstRslt.Fields(5).Value = 0 Then
            CodKin = "94"
        End If

        If RstRslt.Fields(RstRslt.Fields.Count - 26).Value = "9231" And RstRslt.Fields(RstRslt.Fields.Count - 25).Value = "275091" And RstRslt.Fields(5).Value = 0 Then
            CodKin = "93"
        End If

        If RstRslt.Fields(RstRslt.Fields.Count - 26).Value = "0835" Then
            CodKin = "94"
        End If

        ' Compared without Trim, unlike the later field 14 checks, so a padded value such as "1720
        ' " does not match here.
        If RstRslt.Fields(14).Value = "1720" Then
            CodKin = "98"
        End If

        If RstRslt.Fields(14).Value = "4171" Then
            ' Field 5 values with no Case, such as 10, leave CodKin as set by earlier rules.
            Select Case RstRslt.Fields(5).Value
                Case 0
                    CodKin = "36"
                Case 1
                    CodKin = "37"
                Case 2
                    CodKin = "38"
                Case 3
                    CodKin = "39"
                Case 4
                    CodKin = "91"
                Case 5
                    CodKin = "50"
                Case 6
                    CodKin = "89"
                Case 7
                    If Eapod Then CodKin = "48" Else CodKin = "92"
                Case 8
                    CodKin = "49"
                Case 9
                    CodKin = "90"
                Case 11
                    CodKin = "51"
            End Select
        End If

        ' Example: field 14 is " 135" and field 5 is 7; Trim makes the match, and CodKin becomes
        ' "27" when Eapod is nonzero or "31" when it is zero.
        If Trim(RstRslt.Fields(14).Value) = "135" Then
            Select Case RstRslt.Fields(5).Value
                Case 0
                    CodKin = "01"
                Case 1
                    CodKin = "23"
                Case 2
                    CodKin = "22"
                Case 3
                    CodKin = "24"
                Case 4
                    CodKin = "25"
                Case 6
                    CodKin = "26"
                Case 7
                    If Eapod Then CodKin = "27" Else CodKin = "31"
                Case 8
                    CodKin = "28"
                Case 9
                    CodKin = "29"
                Case 11
                    CodKin = "30"
            End Select
        End If

        If Trim(RstRslt.Fields(14).Value) = "133" Then
            Select Case RstRslt.Fields(5).Value
                Case 0
                    CodKin = "44"
                Case 1
                    CodKin = "46"
                Case 2
                    CodKin = "45"
                Case 3
                    CodKin = "47"
                Case 4
                    CodKin = "40"
                Case 7
                    ' With Eapod zero there is no alternative value, so CodKin keeps its prior
                    ' value.
                    If Eapod Then CodKin = "42"
                Case 8
                    CodKin = "43"
                Case 9
                    CodKin = "41"
            End Select
        End If

        If Trim(RstRslt.Fields(14).Value) = "178" Then
            Select Case RstRslt.Fields(5).Value
                Case 0
                    CodKin = "56"
                Case 1
                    CodKin = "58"
                Case 2
                    CodKin = "57"
                Case 3
                    CodKin = "59"
                Case 4
                    CodKin = "60"
                Case 6
                    CodKin = "61"
                Case 7
                    If Eapod Then CodKin = "62" Else CodKin = "66"
                Case 8
                    CodKin = "63"
                Case 9
                    CodKin = "64"
                Case 11
                    CodKin = "65"
            End Select
        End If

        If Trim(RstRslt.Fields(14).Value) = "248" Then
            Select Case RstRslt.Fields(5).Value
                Case 0
                    CodKin = "67"
                Case 1
                    CodKin = "69"
                Case 2
                    CodKin = "68"
                Case 3
                    CodKin = "70"
                Case 4
                    CodKin = "71"
                Case 6
                    CodKin = "72"
                Case 7
                    If Eapod Then CodKin = "73" Else CodKin = "77"
                Case 8
                    CodKin = "74"
                Case 9
                    CodKin = "75"
                Case 11
                    CodKin = "76"
            End Select
        End If

        ' Any of these five codes shares one mapping.
        If Trim(RstRslt.Fields(14).Value) = "011" Or Trim(RstRslt.Fields(14).Value) = "1011" Or Trim(RstRslt.Fields(14).Value) = "1012" Or Trim(RstRslt.Fields(14).Value) = "1013" Or Trim(RstRslt.Fields(14).Value) = "1014" Then
            Select Case RstRslt.Fields(5).Value
                Case 0
                    CodKin = "78"
                Case 1
                    CodKin = "80"
                Case 2
                    CodKin = "79"
                Case 3
                    CodKin = "81"
                Case 4
                    CodKin = "82"
                Case 6
                    CodKin = "83"
                Case 7
                    If Eapod Then CodKin = "84"
                Case 8
                    CodKin = "85"
                Case 9
                    CodKin = "86"
                Case 11
                    CodKin = "87"
            End Select
        End If

        ' Left is applied without Trim, so the 507 prefix must start at the first character; a
        ' trailing period selects "32", anything else selects "02".
        If Left(RstRslt.Fields(14).Value, 3) = "507" And RstRslt.Fields(5).Value = 0 Then
            If Right(RstRslt.Fields(14).Value, 1) = "." Then
                CodKin = "32"
            Else
                CodKin = "02"
            End If
        End If

        If Trim(RstRslt.Fields(14).Value) = "025" Then
            CodKin = "99"
        End If

        If Trim(RstRslt.Fields(14).Value) = "047" Then
            CodKin = "95"
        End If

        If RstRslt.Fields(5).Value = 0 And (Trim(RstRslt.Fields(14).Value) = "076" Or Trim(RstRslt.Fields(14).Value) = "077") Then
            CodKin = "96"
        End If

        ' The rules on fields 4 and 5 are skipped for codes 025 and 047, so those codes keep "99"
        ' and "95"; for every other code these rules override everything above.
        If Trim(RstRslt.Fields(14).Value) <> "025" And Trim(RstRslt.Fields(14).Value) <> "047" Then
            If RstRslt.Fields(4).Value = 9 And (RstRslt.Fields(5).Value = 0 Or RstRslt.Fields(5).Value = 10) Then
                CodKin = "18"
            End If

            If RstRslt.Fields(4).Value = 10 And RstRslt.Fields(5).Value = 1 Then
                ' Field 2 equal to 2020 picks "19", and every other value of field 2 picks "123".
                If RstRslt.Fields(2).Value = 2020 Then
                    CodKin = "19"
                Else
                    CodKin = "123"
                End If
            End If

            If RstRslt.Fields(4).Value = 11 And RstRslt.Fields(5).Value = 2 Then
                CodKin = "116"
            End If
        End If

        ' VB's And does not short-circuit, so EpidDt(0), EpidDt(1) and field 12 are read on every
        ' call, whatever OldCodKin or ProgEpid hold. The row qualifies if it falls in the start
        ' year from the start month on, or in the end year up to the end month, or has field 4
        ' between 1 and 3. It also needs field 12 to be nonzero. For example, with EpidDt(0) in
        ' month 10, a row whose field 2 is that year and whose field 3 is 11 passes the first
        ' test.
        If OldCodKin = CodKin And ProgEpid = "0001" And ((RstRslt.Fields(2).Value = Year(EpidDt(0)) And RstRslt.Fields(3).Value >= Month(EpidDt(0))) Or (RstRslt.Fields(2).Value = Year(EpidDt(1)) And RstRslt.Fields(3).Value <= Month(EpidDt(1))) Or (RstRslt.Fields(4).Value >= 1 And RstRslt.Fields(4).Value <= 3)) And RstRslt.Fields(12).Value <> 0 Then
            ' Field 5 values outside 0 to 13 leave CodKin unchanged.
            Select Case RstRslt.Fields(5).Value
                Case 0
                    CodKin = "901"
                Case 1
                    CodKin = "903"
                Case 2
                    CodKin = "902"
                Case 3
                    CodKin = "904"
                Case 4
                    CodKin = "905"
                Case 5
                    CodKin = "906"
                Case 6
                    CodKin = "907"
                Case 7
                    CodKin = "908"
                Case 8
                    CodKin = "909"
                Case 9
                    CodKin = "910"
                Case 10
                    CodKin = "912"
                Case 11
                    CodKin = "913"
                Case 12
                    CodKin = "914"
                Case 13
                    CodKin = "911"
            End Select
        End If

    End Sub

End Module
