Partial Module LbOik
    Private Sub PutOne_OikApd(ByVal RstRslt As ADODB.Recordset, ByRef Oerg As String, ByVal PrtTeka As Boolean)
        Dim Cvsn As Byte, Ptr As Byte
        ' The empty check forces a header before the first row, even when the key column itself is
        ' blank.
        If Oerg <> Trim(Mid(RstRslt.Fields(RstRslt.Fields.Count - 14).Value, 1, 10)) Or Oerg = "" Then
            Lin = "2"
            Wstr = Trim(Mid(RstRslt.Fields(RstRslt.Fields.Count - 14).Value, 1, 9))
            ' The header takes only the text before any "*" in the first nine characters, while
            ' the key kept in Oerg uses the first ten.
            Ptr = InStr(1, Wstr, "*")
            If Ptr <> 0 Then Wstr = Left(Wstr, Ptr - 1)
            Lin = Lin & New String("0", 9 - Len(Wstr)) & Wstr
            Wstr = Trim(RstRslt.Fields(RstRslt.Fields.Count - 13).Value)
            Lin = Lin & New String("0", 11 - Len(Wstr)) & Wstr
            Lin = Lin & RstRslt.Fields(RstRslt.Fields.Count - 20).Value & New String(" ", 50 - Len(RstRslt.Fields(RstRslt.Fields.Count - 20).Value))
            Lin = Lin & RstRslt.Fields(RstRslt.Fields.Count - 19).Value & New String(" ", 30 - Len(RstRslt.Fields(RstRslt.Fields.Count - 19).Value))
            Lin = Lin & RstRslt.Fields(RstRslt.Fields.Count - 18).Value & New String(" ", 30 - Len(RstRslt.Fields(RstRslt.Fields.Count - 18).Value))
            Lin = Lin & RstRslt.Fields(RstRslt.Fields.Count - 17).Value & New String(" ", 30 - Len(RstRslt.Fields(RstRslt.Fields.Count - 17).Value))
            Lin = Lin & IIf(Trim(RstRslt.Fields(RstRslt.Fields.Count - 16).Value) = "", New String(" ", 8), RstRslt.Fields(RstRslt.Fields.Count - 16).Value)
            Wstr = Trim(Mid(RstRslt.Fields(RstRslt.Fields.Count - 15).Value, 1, 9))
            Lin = Lin & New String("0", 9 - Len(Wstr)) & Wstr
            ' The trailing flag is "2" when that column is zero, otherwise "1".
            Lin = Lin & IIf(RstRslt.Fields(RstRslt.Fields.Count - 12).Value = 0, "2", "1")
            PrintLine(1, Lin)
        End If
        Oerg = Trim(Mid(RstRslt.Fields(RstRslt.Fields.Count - 14).Value, 1, 10))
        Cvsn = 0
        ' Searches fields 61 to 64 for the concatenation of fields 14 and 15; Cvsn keeps the
        ' matching offset, or 0 when none matches, and selects among fields 53 to 56 and 57 to 60
        ' below.
        I = 0
        Do
            If RstRslt.Fields(14).Value & RstRslt.Fields(15).Value = RstRslt.Fields(I + 61).Value Then Cvsn = I : Exit Do
            I = I + 1
        Loop While I <= 3

        Lin = "3"
        Lin = Lin & Right(RstRslt.Fields(24).Value, 3)
        Lin = Lin & Right(RstRslt.Fields(50).Value, 1)
        Lin = Lin & RstRslt.Fields(Cvsn + 53).Value
        If Trim(RstRslt.Fields(13).Value) = "4162" Then
            ' For code 4162 the six-digit column comes from characters 5 to 8 of another tail
            ' column, e.g. "AB120042" gives "000042".
            Lin = Lin & New String("0", 6 - Len(Trim(Mid(RstRslt.Fields(RstRslt.Fields.Count - 21).Value, 5, 4)))) & Trim(Mid(RstRslt.Fields(RstRslt.Fields.Count - 21).Value, 5, 4))
        Else
            Lin = Lin & New String("0", 6 - Len(Trim(RstRslt.Fields(52).Value))) & Trim(RstRslt.Fields(52).Value)
        End If
        ' When PrtTeka is set, "00" is written in place of field 51.
        If Not PrtTeka Then
            Lin = Lin & New String("0", 2 - Len(Trim(RstRslt.Fields(51).Value))) & Trim(RstRslt.Fields(51).Value)  'Zvjt.kord.
        Else
            Lin = Lin & "00"
        End If
        Lin = Lin & New String("0", 4 - Len(Trim(RstRslt.Fields(13).Value))) & Trim(RstRslt.Fields(13).Value)
        Lin = Lin & RstRslt.Fields(14).Value & New String(" ", 8 - Len(RstRslt.Fields(14).Value))
        Lin = Lin & RstRslt.Fields(15).Value & New String(" ", 8 - Len(RstRslt.Fields(15).Value))
        ' Only codes 0, 6, 7, 9 and 11 are mapped; any other value appends nothing, so the later
        ' columns shift left by two.
        Select Case RstRslt.Fields(7).Value
            Case 0
                Lin = Lin & "01"
            Case 6
                Lin = Lin & "08"
            Case 7
                Lin = Lin & "09"
            Case 9
                Lin = Lin & "11"
            Case 11
                Lin = Lin & "14"
        End Select
        Wstr = RstRslt.Fields(8).Value
        Lin = Lin & New String("0", 2 - Len(Wstr)) & Wstr
        ' Field 9 is written only for code 0; otherwise the column becomes ten zeros.
        If RstRslt.Fields(7).Value = 0 Then Wstr = RstRslt.Fields(9).Value Else Wstr = ""
        Lin = Lin & New String("0", 10 - Len(Wstr)) & Wstr

        Wstr = RstRslt.Fields(10).Value
        Lin = Lin & New String("0", 10 - Len(Wstr)) & Wstr
        Lin = Lin & Left(RstRslt.Fields(3).Value, 2)
        Wstr = RstRslt.Fields(Cvsn + 57).Value
        Lin = Lin & New String("0", 2 - Len(Wstr)) & Wstr
        Wstr = RstRslt.Fields(11).Value
        Lin = Lin & New String("0", 10 - Len(Wstr)) & Wstr
        Wstr = RstRslt.Fields(12).Value
        Lin = Lin & New String("0", 10 - Len(Wstr)) & Wstr
        ' The combined value gets eleven digits, one more than each ten-digit part.
        Wstr = RstRslt.Fields(11).Value + RstRslt.Fields(12).Value
        Lin = Lin & New String("0", 11 - Len(Wstr)) & Wstr
        PrintLine(1, Lin)
    End Sub
End Module
