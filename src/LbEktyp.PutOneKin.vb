' Builds one fixed-width text line that begins with "3" from the current row of RstRslt and from
' element M of the caller's arrays, then writes it with PrintLine to file number 1. The line is
' built left to right in Lin(0), with Wstr holding each value before it is zero-padded to its
' width, so the order of the appends is the record layout. Row values are read by absolute field
' index and by offset from the end of the field list, and dates, day counts and amounts come from
' the arrays indexed by M. FixKad, FixCodEid, FixEidAsf and FixCodKin are called along the way to
' adjust codes, and each result is appended straight after its call.
Imports Microsoft.Office.Interop
Imports Microsoft.VisualBasic.FileIO


Partial Module LbEktyp


    ''' <summary>
    ''' M selects which element of SynDays, SynApod, SynErgaz, SynErgod, SynEee, SynMee and SynPos
    ''' is written, and it also picks branches below. SynApod(0) is read whatever M is. The
    ''' recordset must already be on the wanted row, and file 1 must be open before the call.
    ''' </summary>
    Private Sub PutOneKin(ByRef RstRslt As ADODB.Recordset, _
                          ByRef SynDates() As Date, _
                          ByRef M As Byte, _
                          ByRef Etos As Integer, _
                          ByRef Emon As Byte, _
                          ByRef Ekyriak As Byte, _
                          ByRef CodEid As String, _
                          ByRef Eidasf As String, _
                          ByRef MetafDoro As Boolean, _
                          ByRef SynDays() As Byte, _
                          ByRef SynApod() As Integer, _
                          ByRef SynErgaz() As Integer, _
                          ByRef SynErgod() As Integer, _
                          ByRef SynEee() As Integer, _
                          ByRef SynMee() As Integer, _
                          ByRef SynPos() As Integer, _
                          ByRef InPerD As Boolean, _
                          ByRef EpidDt() As Date, _
                          ByVal Paket As String, _
                          ByVal PrtTeka As Boolean)


        Lin(0) = "3"
        ' Fields read as Count minus n depend on the number of columns after them, so adding or
        ' removing a trailing column in the query shifts every one of these reads.
        Wstr = Trim(RstRslt.Fields(RstRslt.Fields.Count - 21).Value)
        ' Each pad builds width minus length zeros. A value longer than its width gives a negative
        ' count, and New String then throws. A negative number keeps its sign after the zeros: -5
        ' in width 10 becomes "0000000-5".
        Lin(0) = Lin(0) & New String("0", 4 - Len(Wstr)) & Wstr
        ' FixKad gets an empty string when M is 0 with a nonzero SynApod(0), or when M is 1 with a
        ' zero SynApod(0), and gets Paket otherwise. For example, M=2 always passes Paket. The
        ' value padded on the next line is whatever Wstr holds when FixKad returns.
        FixKad(RstRslt, IIf((M = 0 And SynApod(0) <> 0) Or (M = 1 And SynApod(0) = 0), "", Paket), Wstr)
        Lin(0) = Lin(0) & New String("0", 4 - Len(Wstr)) & Wstr
        ' These two fields and Ekyriak are appended without padding, so their widths in the line
        ' come straight from the data.
        Lin(0) = Lin(0) & CStr(RstRslt.Fields(RstRslt.Fields.Count - 23).Value) & CStr(RstRslt.Fields(RstRslt.Fields.Count - 22).Value) & Ekyriak
        FixCodEid(RstRslt, IIf((M = 0 And SynApod(0) <> 0) Or (M = 1 And SynApod(0) = 0), "", Paket), CodEid)
        Wstr = Trim(CodEid)
        Lin(0) = Lin(0) & New String("0", 6 - Len(Wstr)) & Wstr
        FixEidAsf(RstRslt, Eidasf, CodEid)
        ' Eidasf is kept when Fields(15) is 0, or when Fields(15) is 1 and Eidasf is not one of
        ' the four listed codes. Even then, a Fields(14) of "4172" clears it. Any other Fields(15)
        ' value clears it. An empty Eidasf is written as "00".
        If (RstRslt.Fields(15).Value = 0 Or _
           ((Eidasf <> "09" And Eidasf <> "22" And Eidasf <> "43" And Eidasf <> "52") And _
            RstRslt.Fields(15).Value = 1)) Then
            If RstRslt.Fields(14).Value = "4172" Then Eidasf = ""
        Else
            Eidasf = ""
        End If
        Wstr = Trim(Eidasf)
        Lin(0) = Lin(0) & New String("0", 2 - Len(Wstr)) & Wstr

        ' The Paket branch is taken only when the Count-44 field is 1 to 3, Fields(5) is 0, and M
        ' is 2 or M is 1 with a nonzero SynApod(0). Every other case writes Fields(14).
        If RstRslt.Fields(RstRslt.Fields.Count - 44).Value >= 1 _
            And RstRslt.Fields(RstRslt.Fields.Count - 44).Value <= 3 _
            And RstRslt.Fields(5).Value = 0 Then
            If (M = 1 And SynApod(0) <> 0) Or M = 2 Then
                Wstr = Paket
                Lin(0) = Lin(0) & New String("0", 4 - Len(Wstr)) & Wstr
            Else
                ' A Fields(14) ending in "." keeps only its first three characters. For example,
                ' "123." becomes "123" and is padded to "0123".
                Wstr = Trim(IIf(Right(RstRslt.Fields(14).Value, 1) = ".", Left(RstRslt.Fields(14).Value, 3), RstRslt.Fields(14).Value))
                Lin(0) = Lin(0) & New String("0", 4 - Len(Wstr)) & Wstr
            End If
        Else
            Wstr = Trim(IIf(Right(RstRslt.Fields(14).Value, 1) = ".", Left(RstRslt.Fields(14).Value, 3), RstRslt.Fields(14).Value))
            Lin(0) = Lin(0) & New String("0", 4 - Len(Wstr)) & Wstr
        End If

        ' Fields(3) is written as two digits followed by Fields(2). For example, 7 gives "07".
        ' When MetafDoro is set, Fields(4) of 1 or 10 turns a Fields(3) of 4 into "05". Fields(4)
        ' of 2 or 11 turns a Fields(3) of 12 into "01" followed by Etos instead of Fields(2).
        If MetafDoro And _
          (RstRslt.Fields(4).Value = 1 Or RstRslt.Fields(4).Value = 2 Or RstRslt.Fields(4).Value = 10 Or RstRslt.Fields(4).Value = 11) Then

            If RstRslt.Fields(4).Value = 1 Or RstRslt.Fields(4).Value = 10 Then

                If RstRslt.Fields(3).Value = 4 Then
                    Lin(0) = Lin(0) & "05" & CStr(RstRslt.Fields(2).Value)

                Else

                    Lin(0) = Lin(0) & IIf(RstRslt.Fields(3).Value <= 9, "0" & CStr(RstRslt.Fields(3).Value), CStr(RstRslt.Fields(3).Value)) & CStr(RstRslt.Fields(2).Value)
                End If

            End If

            If RstRslt.Fields(4).Value = 2 Or RstRslt.Fields(4).Value = 11 Then

                If RstRslt.Fields(3).Value = 12 Then
                    Lin(0) = Lin(0) & "01" & Etos

                Else

                    Lin(0) = Lin(0) & IIf(RstRslt.Fields(3).Value <= 9, "0" & CStr(RstRslt.Fields(3).Value), CStr(RstRslt.Fields(3).Value)) & CStr(RstRslt.Fields(2).Value)
                End If

            End If

        Else
            Lin(0) = Lin(0) & IIf(RstRslt.Fields(3).Value <= 9, "0" & CStr(RstRslt.Fields(3).Value), CStr(RstRslt.Fields(3).Value)) & CStr(RstRslt.Fields(2).Value)
        End If

        ' A Date whose ToOADate is 0, which includes an unset Date, counts as absent, and an
        ' absent date is written as eight spaces. When Fields(5) is 0, 10 or 3 and M is 0,
        ' SynDates(2) is used first. If it is absent and SynDates(0) is not on day 1, the first of
        ' month Emon of Etos is used: Emon 3 gives "0103" followed by Etos.
        If RstRslt.Fields(5).Value = 0 Or RstRslt.Fields(5).Value = 10 Or RstRslt.Fields(5).Value = 3 Then
            If M = 0 Then
                If SynDates(2).ToOADate <> 0 Then
                    Lin(0) = Lin(0) & Format(SynDates(2), "ddMMyyyy")
                Else
                    If DateAndTime.Day(SynDates(0)) <> 1 And SynDates(0).ToOADate <> 0 Then
                        Lin(0) = Lin(0) & "01" & IIf(Emon <= 9, "0" & Emon, CStr(Emon)) & Etos
                    Else
                        Lin(0) = Lin(0) & New String(" ", 8)
                    End If

                End If
            Else
                ' For M other than 0, SynDates(2) is used only when it is later than SynDates(0).
                ' Otherwise SynDates(0) is used.
                If SynDates(2).ToOADate <> 0 And SynDates(2) > SynDates(0) Then
                    Lin(0) = Lin(0) & Format(SynDates(2), "ddMMyyyy")
                Else
                    If SynDates(0).ToOADate <> 0 Then
                        Lin(0) = Lin(0) & Format(SynDates(0), "ddMMyyyy")
                    Else
                        Lin(0) = Lin(0) & New String(" ", 8)
                    End If
                End If
            End If
        Else
            If SynDates(2).ToOADate <> 0 Then
                Lin(0) = Lin(0) & Format(SynDates(2), "ddMMyyyy")
            Else
                Lin(0) = Lin(0) & New String(" ", 8)
            End If
        End If

        ' This is the second date of the pair. For M=0, when SynDates(0) falls on a day other than
        ' 1, the day before SynDates(0) is written, so the row ends just before that date. For
        ' example, day 15 writes day 14. Otherwise SynDates(3) is used.
        If RstRslt.Fields(5).Value = 0 Or RstRslt.Fields(5).Value = 10 Or RstRslt.Fields(5).Value = 3 Then

            If M = 0 Then
                If DateAndTime.Day(SynDates(0)) <> 1 And SynDates(0).ToOADate <> 0 Then
                    Lin(0) = Lin(0) & Format(SynDates(0).AddDays(-1), "ddMMyyyy")
                Else
                    If SynDates(3).ToOADate <> 0 Then
                        Lin(0) = Lin(0) & Format(SynDates(3), "ddMMyyyy")
                    Else
                        Lin(0) = Lin(0) & New String(" ", 8)
                    End If
                End If
            Else
                ' For M other than 0, SynDates(3) is used only when it is earlier than
                ' SynDates(1). Otherwise SynDates(1) is used.
                If SynDates(3).ToOADate <> 0 And SynDates(3) < SynDates(1) Then
                    Lin(0) = Lin(0) & Format(SynDates(3), "ddMMyyyy")
                Else
                    If SynDates(1).ToOADate <> 0 Then
                        Lin(0) = Lin(0) & Format(SynDates(1), "ddMMyyyy")
                    Else
                        Lin(0) = Lin(0) & New String(" ", 8)
                    End If
                End If
            End If
        Else
            If SynDates(3).ToOADate <> 0 Then
                Lin(0) = Lin(0) & Format(SynDates(3), "ddMMyyyy")
            Else
                Lin(0) = Lin(0) & New String(" ", 8)
            End If
        End If


        ' This block appends a three-character code chosen by Fields(5), by M and by InPerD. A
        ' Fields(5) outside 0 to 13, or an inner M outside 0 to 2, matches no Case and appends
        ' nothing, so every later field starts three characters earlier.
        Select Case RstRslt.Fields(5).Value
            Case 0
                Select Case M
                    Case 0
                        ' The Mid tests compare four-character strings, so "0011" to "0026" is a
                        ' text range. A value such as "11" without leading zeros falls outside it.
                        If RstRslt.Fields(15).Value = 0 Or (Trim(Mid(RstRslt.Fields(RstRslt.Fields.Count - 33).Value, 5, 4)) >= "0011" And Trim(Mid(RstRslt.Fields(RstRslt.Fields.Count - 33).Value, 5, 4)) <= "0026") Or (Trim(Mid(RstRslt.Fields(RstRslt.Fields.Count - 45).Value, 5, 4)) >= "0011" And Trim(Mid(RstRslt.Fields(RstRslt.Fields.Count - 45).Value, 5, 4)) <= "0026") Or Trim(RstRslt.Fields(14).Value) = "4169" Or Trim(RstRslt.Fields(14).Value) = "4161" Or Trim(RstRslt.Fields(14).Value) = "4162" Or Trim(RstRslt.Fields(14).Value) = "4163" Or Trim(RstRslt.Fields(14).Value) = "4164" Or Trim(RstRslt.Fields(14).Value) = "4165" Or Trim(RstRslt.Fields(14).Value) = "4166" Or Trim(RstRslt.Fields(14).Value) = "4167" Or Trim(RstRslt.Fields(14).Value) = "4168" Or Trim(RstRslt.Fields(14).Value) = "565" Or Trim(RstRslt.Fields(14).Value) = "587" Or Trim(RstRslt.Fields(14).Value) = "561" Or Trim(RstRslt.Fields(14).Value) = "571" Or Trim(RstRslt.Fields(14).Value) = "586" Or Trim(RstRslt.Fields(14).Value) = "589" Or Trim(RstRslt.Fields(14).Value) = "590" Or Trim(RstRslt.Fields(14).Value) = "591" Then
                            Dim Pin As String = "01"
                            ' FixCodKin may replace the two-character seed. A result that is still
                            ' two characters gets a leading zero, so "01" is written as "001". A
                            ' three-character result is written as is.
                            FixCodKin(RstRslt, Pin, SynApod(M), "", EpidDt)
                            Lin(0) = Lin(0) & IIf(Len(Pin) = 2, "0" & Pin, Pin)
                        Else
                            Lin(0) = Lin(0) & "015"
                        End If

                    Case 1
                        If Not InPerD Then
                            Lin(0) = Lin(0) & "068"
                        Else
                            Lin(0) = Lin(0) & "040"
                        End If

                    Case 2
                        If Not InPerD Then
                            Lin(0) = Lin(0) & "069"
                        Else
                            Lin(0) = Lin(0) & "060"
                        End If
                End Select

            Case 1
                Select Case M

                    Case 0
                        Dim Pin As String = "04"
                        FixCodKin(RstRslt, Pin, SynApod(M), "", EpidDt)
                        Lin(0) = Lin(0) & IIf(Len(Pin) = 2, "0" & Pin, Pin)

                    Case 1
                        If Not InPerD Then
                            Lin(0) = Lin(0) & "119"
                        Else
                            Lin(0) = Lin(0) & "121"
                        End If

                    Case 2
                        If Not InPerD Then
                            Lin(0) = Lin(0) & "120"
                        Else
                            Lin(0) = Lin(0) & "122"
                        End If
                End Select

            Case 2
                Select Case M
                    Case 0
                        Dim Pin As String = "03"
                        FixCodKin(RstRslt, Pin, SynApod(M), "", EpidDt)
                        Lin(0) = Lin(0) & IIf(Len(Pin) = 2, "0" & Pin, Pin)

                    Case 1

                        If Not InPerD Then
                            Lin(0) = Lin(0) & "114"

                        Else
                            Lin(0) = Lin(0) & "114"

                        End If

                    Case 2

                        If Not InPerD Then
                            Lin(0) = Lin(0) & "115"
                        Else
                            Lin(0) = Lin(0) & "115"

                        End If

                End Select

            Case 3
                Select Case M
                    Case 0
                        Dim Pin As String = "05"
                        FixCodKin(RstRslt, Pin, SynApod(M), "", EpidDt)
                        Lin(0) = Lin(0) & IIf(Len(Pin) = 2, "0" & Pin, Pin)

                    Case 1

                        If Not InPerD Then
                            Lin(0) = Lin(0) & "070"
                        Else
                            Lin(0) = Lin(0) & "053"
                        End If

                    Case 2

                        If Not InPerD Then
                            Lin(0) = Lin(0) & "071"
                        Else
                            Lin(0) = Lin(0) & "054"
                        End If

                End Select

            Case 4
                Dim Pin As String = "06"
                FixCodKin(RstRslt, Pin, SynApod(M), "", EpidDt)
                Lin(0) = Lin(0) & IIf(Len(Pin) = 2, "0" & Pin, Pin)

            Case 5
                Dim Pin As String = "07"
                FixCodKin(RstRslt, Pin, SynApod(M), "", EpidDt)
                Lin(0) = Lin(0) & IIf(Len(Pin) = 2, "0" & Pin, Pin)

            Case 6
                Dim Pin As String = "08"
                FixCodKin(RstRslt, Pin, SynApod(M), "", EpidDt)
                Lin(0) = Lin(0) & IIf(Len(Pin) = 2, "0" & Pin, Pin)
            Case 7
                Dim Pin As String
                ' In case 7, the seed depends on whether SynApod(M) is zero before FixCodKin is
                ' called.
                If SynApod(M) <> 0 Then
                    Pin = "09"
                Else
                    Pin = "17"
                End If
                FixCodKin(RstRslt, Pin, SynApod(M), "", EpidDt)
                Lin(0) = Lin(0) & IIf(Len(Pin) = 2, "0" & Pin, Pin)

            Case 8

                Dim Pin As String = "10"
                FixCodKin(RstRslt, Pin, SynApod(M), "", EpidDt)
                Lin(0) = Lin(0) & IIf(Len(Pin) = 2, "0" & Pin, Pin)

            Case 9

                Dim Pin As String = "11"
                FixCodKin(RstRslt, Pin, SynApod(M), "", EpidDt)
                Lin(0) = Lin(0) & IIf(Len(Pin) = 2, "0" & Pin, Pin)

            Case 10
                Select Case M

                    Case 0
                        Dim Pin As String = "13"
                        FixCodKin(RstRslt, Pin, SynApod(M), "", EpidDt)
                        Lin(0) = Lin(0) & IIf(Len(Pin) = 2, "0" & Pin, Pin)

                    Case 1
                        If Not InPerD Then
                            Lin(0) = Lin(0) & "068"
                        Else
                            Lin(0) = Lin(0) & "040"
                        End If

                    Case 2
                        If Not InPerD Then
                            Lin(0) = Lin(0) & "069"
                        Else
                            Lin(0) = Lin(0) & "060"
                        End If
                End Select

            Case 11
                Dim Pin As String = "14"
                FixCodKin(RstRslt, Pin, SynApod(M), "", EpidDt)
                Lin(0) = Lin(0) & IIf(Len(Pin) = 2, "0" & Pin, Pin)

            Case 12
                Dim Pin As String = "16"
                FixCodKin(RstRslt, Pin, SynApod(M), "", EpidDt)
                Lin(0) = Lin(0) & IIf(Len(Pin) = 2, "0" & Pin, Pin)

            Case 13
                Dim Pin As String = "12"
                FixCodKin(RstRslt, Pin, SynApod(M), "", EpidDt)
                Lin(0) = Lin(0) & IIf(Len(Pin) = 2, "0" & Pin, Pin)

        End Select

        ' SynDays(M) is written unless Fields(14) is one of the four listed codes, the Count-26
        ' field is "0835", or the Count-37 field is 4 while PrtTeka is set. In those cases 0 is
        ' written as "000".
        If Trim(RstRslt.Fields(14).Value) <> "025" And Trim(RstRslt.Fields(14).Value) <> "071" And _
           Trim(RstRslt.Fields(14).Value) <> "2356" And Trim(RstRslt.Fields(14).Value) <> "047" And Trim(RstRslt.Fields(RstRslt.Fields.Count - 26).Value) <> "0835" _
           And (RstRslt.Fields(RstRslt.Fields.Count - 37).Value <> 4 Or Not PrtTeka) Then
            Wstr = CStr(SynDays(M))
        Else
            Wstr = "0"
        End If

        Lin(0) = Lin(0) & New String("0", 3 - Len(Wstr)) & Wstr
        Wstr = CStr(RstRslt.Fields(7).Value)
        Lin(0) = Lin(0) & New String("0", 10 - Len(Wstr)) & Wstr

        ' SynApod(M) is zeroed for Fields(14) "025" or "047". SynErgod(M) below is zeroed only for
        ' "025".
        If Trim(RstRslt.Fields(14).Value) <> "025" And Trim(RstRslt.Fields(14).Value) <> "047" Then
            Wstr = CStr(SynApod(M))
        Else
            Wstr = "0"
        End If

        Lin(0) = Lin(0) & New String("0", 10 - Len(Wstr)) & Wstr
        Wstr = CStr(SynErgaz(M))
        Lin(0) = Lin(0) & New String("0", 10 - Len(Wstr)) & Wstr

        If Trim(RstRslt.Fields(14).Value) <> "025" Then
            Wstr = CStr(SynErgod(M))
        Else
            Wstr = "0"
        End If

        Lin(0) = Lin(0) & New String("0", 10 - Len(Wstr)) & Wstr

        ' The sum uses SynErgaz(M) and SynErgod(M) from the arrays rather than the value just
        ' written, so for "025" it still includes SynErgod(M). Integer addition that exceeds the
        ' Integer range throws OverflowException.
        Wstr = CStr(SynErgaz(M) + SynErgod(M))
        Lin(0) = Lin(0) & New String("0", 11 - Len(Wstr)) & Wstr

        Wstr = CStr(SynEee(M))
        Lin(0) = Lin(0) & New String("0", 10 - Len(Wstr)) & Wstr

        ' "666" replaces the SynPos value only outside InPerD, for M 0 or 1, with a nonzero
        ' SynMee(M), a zero Count-32 field, Fields(2) at least 2019 and a Count-38 field of 1.
        If (Not InPerD) And (M = 0 Or M = 1) And SynMee(M) <> 0 And RstRslt.Fields(RstRslt.Fields.Count - 32).Value = 0 And RstRslt.Fields(2).Value >= 2019 And RstRslt.Fields(RstRslt.Fields.Count - 38).Value = 1 Then
            Wstr = "666"
        Else
            ' SynPos(M) is scaled by 100 into a width of 5. For example, 22 becomes "2200" and is
            ' written as "02200".
            Wstr = CStr(SynPos(M) * 100)
        End If

        Lin(0) = Lin(0) & New String("0", 5 - Len(Wstr)) & Wstr

        Wstr = CStr(SynMee(M))
        Lin(0) = Lin(0) & New String("0", 10 - Len(Wstr)) & Wstr

        ' The last amount is SynErgaz(M) plus SynErgod(M) minus SynEee(M) and SynMee(M). For
        ' example, 1000 + 200 - 150 - 50 gives 1000, written as eleven characters "00000001000".
        Wstr = CStr(SynErgaz(M) + SynErgod(M) - SynEee(M) - SynMee(M))
        Lin(0) = Lin(0) & New String("0", 11 - Len(Wstr)) & Wstr
        ' PrintLine writes Lin(0) followed by a line break to file number 1, so each call produces
        ' exactly one line.
        PrintLine(1, Lin(0))

    End Sub

End Module
