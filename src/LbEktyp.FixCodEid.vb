' Works out the code returned in CodEid for the current row of an ADODB Recordset. It starts from
' a column counted back from the end of the row, then runs a fixed series of override rules. The
' rules are keyed mainly on field 14, a category column at Count - 26 and, for some rules, the
' Paket argument. Every rule only assigns, so the last matching rule decides the result. The order
' of the blocks is therefore part of the logic. No rule moves the recordset cursor, so the caller
' must position it on the wanted row first.
Imports ADODB

Partial Module LbEktyp

    ''' <summary>
    ''' Reads only the current row. CodEid is an output set on every call. Paket is used only by the
    ''' two blocks keyed on the Count - 44 column.
    ''' </summary>
    Private Sub FixCodEid(ByRef RstRslt As Recordset, ByVal Paket As String, ByRef CodEid As String)

        ' All columns except field 14 are found by offset from the end of the field list. Adding
        ' or removing a trailing column in the query shifts every one of them. This column is also
        ' the default result when no later rule matches.
        CodEid = RstRslt.Fields(RstRslt.Fields.Count - 25).Value

        ' The Count - 26 value is compared without Trim, while field 14 is trimmed. Example:
        ' category "9139" with field 14 "125 " matches and gives "645030".
        If RstRslt.Fields(RstRslt.Fields.Count - 26).Value = "9139" And (Trim(RstRslt.Fields(14).Value) = "127" Or Trim(RstRslt.Fields(14).Value) = "125") Then
            CodEid = "645030"
        End If
        If RstRslt.Fields(RstRslt.Fields.Count - 26).Value = "9139" And (Trim(RstRslt.Fields(14).Value) = "1011" Or Trim(RstRslt.Fields(14).Value) = "1013") Then
            CodEid = "645033"
        End If
        If RstRslt.Fields(RstRslt.Fields.Count - 26).Value = "9139" And Trim(RstRslt.Fields(14).Value) = "1014" Then
            CodEid = "645037"
        End If

        ' Here and at the 4172 and 4178 rules, field 14 is compared without Trim. A padded value
        ' such as "4171 " therefore matches neither code.
        If (RstRslt.Fields(RstRslt.Fields.Count - 26).Value = "5512" Or RstRslt.Fields(RstRslt.Fields.Count - 26).Value = "5522") And RstRslt.Fields(14).Value = "4171" Then
            CodEid = "933371"
        End If
        If (RstRslt.Fields(RstRslt.Fields.Count - 26).Value = "5512" Or RstRslt.Fields(RstRslt.Fields.Count - 26).Value = "5522") And RstRslt.Fields(14).Value = "4172" Then
            CodEid = "423220"
        End If
        If RstRslt.Fields(RstRslt.Fields.Count - 26).Value = "6421" And Trim(RstRslt.Fields(14).Value) = "015" Then
            CodEid = "933378"
        End If
        If (RstRslt.Fields(RstRslt.Fields.Count - 26).Value = "6011" Or RstRslt.Fields(RstRslt.Fields.Count - 26).Value = "6411") And Trim(RstRslt.Fields(14).Value) = "016" Then
            CodEid = "933379"
        End If
        If RstRslt.Fields(RstRslt.Fields.Count - 26).Value = "6011" And RstRslt.Fields(14).Value = "4178" Then
            CodEid = "933380"
        End If

        If RstRslt.Fields(RstRslt.Fields.Count - 26).Value = "6020" And Trim(RstRslt.Fields(14).Value) = "017" Then
            CodEid = "933381"
        End If

        If RstRslt.Fields(RstRslt.Fields.Count - 26).Value = "6601" And Trim(RstRslt.Fields(14).Value) = "018" Then
            CodEid = "933382"
        End If

        If RstRslt.Fields(RstRslt.Fields.Count - 26).Value = "6511" And Trim(RstRslt.Fields(14).Value) = "019" Then
            CodEid = "933383"
        End If
        If RstRslt.Fields(RstRslt.Fields.Count - 26).Value = "6511" And Trim(RstRslt.Fields(14).Value) = "020" Then
            CodEid = "933384"
        End If
        If RstRslt.Fields(RstRslt.Fields.Count - 26).Value = "6511" And Trim(RstRslt.Fields(14).Value) = "021" Then
            CodEid = "933385"
        End If

        ' These three rules apply only when Appl.Quanetia is True, and they also check the account
        ' field.
        If Appl.Quanetia = True Then
            ' The account test reads the Count - 25 column itself, not CodEid. Overrides made by
            ' the earlier rules do not affect this condition.
            If Trim(RstRslt.Fields(14).Value) = "135" And (Trim(RstRslt.Fields(RstRslt.Fields.Count - 25).Value) = "514010" Or Trim(RstRslt.Fields(RstRslt.Fields.Count - 25).Value) = "515020") And (Trim(RstRslt.Fields(RstRslt.Fields.Count - 26).Value) = "4012" Or Trim(RstRslt.Fields(RstRslt.Fields.Count - 26).Value) = "5530") Then
                CodEid = "932000"
            End If

            ' Field 14 cannot be both "135" and "2135". This rule and the previous one never both
            ' fire, so a 932000 set by the previous rule is never re-mapped here.
            If Trim(RstRslt.Fields(14).Value) = "2135" And (Trim(RstRslt.Fields(RstRslt.Fields.Count - 25).Value) = "932000" Or Trim(RstRslt.Fields(RstRslt.Fields.Count - 25).Value) = "743010" Or Trim(RstRslt.Fields(RstRslt.Fields.Count - 25).Value) = "743060") And (Trim(RstRslt.Fields(RstRslt.Fields.Count - 26).Value) = "4012") Then
                CodEid = "734321"
            End If

            ' And binds tighter than Or, so the condition reads as (913210 And 4012) Or (882400
            ' And 4012). In effect it is account 913210 or 882400, with category 4012.
            If Trim(RstRslt.Fields(14).Value) = "242" And (Trim(RstRslt.Fields(RstRslt.Fields.Count - 25).Value) = "913210" And Trim(RstRslt.Fields(RstRslt.Fields.Count - 26).Value) = "4012" Or Trim(RstRslt.Fields(RstRslt.Fields.Count - 25).Value) = "882400" And Trim(RstRslt.Fields(RstRslt.Fields.Count - 26).Value) = "4012") Then
                CodEid = "933376"
            End If
        End If


        ' This is a prefix test on the untrimmed field. "507", "5071" and "507X" all match, but "
        ' 507" with a leading space does not.
        If Left(RstRslt.Fields(14).Value, 3) = "507" Then
            CodEid = "344310"
        End If

        If RstRslt.Fields(RstRslt.Fields.Count - 26).Value = "7511" And Trim(RstRslt.Fields(14).Value) = "2501" Then
            CodEid = "344317"
        End If

        If RstRslt.Fields(RstRslt.Fields.Count - 26).Value = "7511" And Trim(RstRslt.Fields(14).Value) = "501" Then
            CodEid = "344330"
        End If

        ' The codes in this Select and the next one do not overlap. At most one case runs, and a
        ' field 14 value not listed leaves CodEid as the earlier rules set it.
        Select Case Trim(RstRslt.Fields(14).Value)
            Case "023"
                CodEid = "000105"
            Case "024"
                ' Characters 5 to 8 of the Count - 45 column are used when they are not blank.
                ' Example: "AB120023" yields "0023", giving "000121". A value shorter than 5
                ' characters yields "" and falls to the Else branch.
                If Trim(Mid(RstRslt.Fields(RstRslt.Fields.Count - 45).Value, 5, 4)) <> "" Then
                    Select Case Trim(Mid(RstRslt.Fields(RstRslt.Fields.Count - 45).Value, 5, 4))
                        Case "0023"
                            CodEid = "000121"
                        Case "0024"
                            CodEid = "000123"
                        Case Else
                            CodEid = "000106"
                    End Select
                Else
                    ' This fallback reads the same positions from the Count - 33 column. Any value
                    ' other than "0023" or "0024", including blank, gives "000106".
                    Select Case Trim(Mid(RstRslt.Fields(RstRslt.Fields.Count - 33).Value, 5, 4))
                        Case "0023"
                            CodEid = "000121"
                        Case "0024"
                            CodEid = "000123"
                        Case Else
                            CodEid = "000106"
                    End Select
                End If
            Case "025"
                CodEid = "000107"
            Case "026"
                CodEid = "000108"
            Case "027"
                CodEid = "000109"
            Case "028"
                CodEid = "000110"
            Case "029"
                CodEid = "000111"
            Case "031"
                CodEid = "000113"
            Case "032"
                CodEid = "000114"
            Case "033"
                CodEid = "000115"
            Case "034"
                CodEid = "000116"
            Case "035"
                CodEid = "000117"
            Case "036"
                CodEid = "000118"
            Case "037"
                CodEid = "000119"
            Case "038"
                ' This uses the same column choice as case "024": Count - 45 first, Count - 33 if
                ' that is blank. Only "0023" is special here; anything else gives "000122".
                If Trim(Mid(RstRslt.Fields(RstRslt.Fields.Count - 45).Value, 5, 4)) <> "" Then
                    If Trim(Mid(RstRslt.Fields(RstRslt.Fields.Count - 45).Value, 5, 4)) = "0023" Then
                        CodEid = "000120"
                    Else
                        CodEid = "000122"
                    End If
                Else
                    If Trim(Mid(RstRslt.Fields(RstRslt.Fields.Count - 33).Value, 5, 4)) = "0023" Then
                        CodEid = "000120"
                    Else
                        CodEid = "000122"
                    End If
                End If
            Case "039"
                CodEid = "000124"
            Case "041"
                CodEid = "000112"
            Case "042"
                CodEid = "000125"
            Case "047"
                CodEid = "000480"
        End Select
        Select Case Trim(RstRslt.Fields(14).Value)
            Case "565" 'anithesi1
                ' For each case below, a Count - 39 value of exactly 0 selects the first code and
                ' any other value selects the second. Example: field 14 "565" with 0 gives
                ' "123206", and with 5 gives "123201".
                If RstRslt.Fields(RstRslt.Fields.Count - 39).Value = 0 Then
                    CodEid = "123206"
                Else
                    CodEid = "123201"
                End If
            Case "587" 'ydrsipsi
                If RstRslt.Fields(RstRslt.Fields.Count - 39).Value = 0 Then
                    CodEid = "123264"
                Else
                    CodEid = "123263"
                End If
            Case "561" 'anithesi3
                If RstRslt.Fields(RstRslt.Fields.Count - 39).Value = 0 Then
                    CodEid = "123232"
                Else
                    CodEid = "123223"
                End If
            Case "571" 'anithesi4
                If RstRslt.Fields(RstRslt.Fields.Count - 39).Value = 0 Then
                    CodEid = "123233"
                Else
                    CodEid = "123224"
                End If
            Case "586" 'F.K.
                If RstRslt.Fields(RstRslt.Fields.Count - 39).Value = 0 Then
                    CodEid = "123262"
                Else
                    CodEid = "123261"
                End If
            Case "589" 'Koinoxrhsto Metexomeno2
                If RstRslt.Fields(RstRslt.Fields.Count - 39).Value = 0 Then
                    CodEid = "123275"
                Else
                    CodEid = "123265"
                End If
            Case "590" 'Koinoxrhsto SynH2
                If RstRslt.Fields(RstRslt.Fields.Count - 39).Value = 0 Then
                    CodEid = "123276"
                Else
                    CodEid = "123266"
                End If
            Case "591" 'Koinoxrhsto Axrhsths
                If RstRslt.Fields(RstRslt.Fields.Count - 39).Value = 0 Then
                    CodEid = "123277"
                Else
                    CodEid = "123267"
                End If
        End Select

        ' The Count - 44 column is the selector for this rule and the blocks below. Values 1, 2
        ' and 3 each have their own rules, and other values add nothing.
        If Trim(RstRslt.Fields(14).Value) = "089" And RstRslt.Fields(RstRslt.Fields.Count - 44).Value = 1 Then
            CodEid = "000159"
        End If

        If Trim(RstRslt.Fields(14).Value) = "099" And RstRslt.Fields(RstRslt.Fields.Count - 44).Value = 1 Then
            CodEid = "000160"
        End If

        ' When Count - 44 is 2, each listed pair of codes maps to one result. Example: "368" or
        ' "934" gives "000340". A source code not listed leaves CodEid unchanged.
        If RstRslt.Fields(RstRslt.Fields.Count - 44).Value = 2 Then
            ' A blank Paket means the source code comes from field 14. A non-blank Paket is used
            ' instead, and field 14 is ignored in that case.
            If Trim(Paket) = "" Then
                Select Case Trim(RstRslt.Fields(14).Value)
                    Case "350", "933"
                        CodEid = "000339"
                    Case "368", "934"
                        CodEid = "000340"
                    Case "369", "947"
                        CodEid = "000341"
                    Case "370", "948"
                        CodEid = "000342"
                    Case "348", "931"
                        CodEid = "000343"
                    Case "349", "932"
                        CodEid = "000344"
                    Case "1020", "1036"
                        CodEid = "000490"
                    Case "1021", "1037"
                        CodEid = "000491"
                    Case "1022", "1038"
                        CodEid = "000492"
                    Case "1023", "1039"
                        CodEid = "000493"
                End Select
            Else
                ' This table must stay identical to the field 14 table above. Both paths are meant
                ' to give the same result for the same source code.
                Select Case Trim(Paket)
                    Case "350", "933"
                        CodEid = "000339"
                    Case "368", "934"
                        CodEid = "000340"
                    Case "369", "947"
                        CodEid = "000341"
                    Case "370", "948"
                        CodEid = "000342"
                    Case "348", "931"
                        CodEid = "000343"
                    Case "349", "932"
                        CodEid = "000344"
                    Case "1020", "1036"
                        CodEid = "000490"
                    Case "1021", "1037"
                        CodEid = "000491"
                    Case "1022", "1038"
                        CodEid = "000492"
                    Case "1023", "1039"
                        CodEid = "000493"
                End Select
            End If
        End If

        ' When Count - 44 is 3, the same Paket-or-field-14 choice applies, with its own table.
        ' Example: Paket "981" gives "000376" whatever field 14 holds.
        If RstRslt.Fields(RstRslt.Fields.Count - 44).Value = 3 Then
            If Trim(Paket) = "" Then
                Select Case Trim(RstRslt.Fields(14).Value)
                    Case "381", "980"
                        CodEid = "000375"
                    Case "382", "981"
                        CodEid = "000376"
                    Case "383", "982"
                        CodEid = "000377"
                    Case "384", "983"
                        CodEid = "000378"
                    Case "379", "978"
                        CodEid = "000379"
                    Case "380", "979"
                        CodEid = "000380"
                End Select
            Else
                Select Case Trim(Paket)
                    Case "381", "980"
                        CodEid = "000375"
                    Case "382", "981"
                        CodEid = "000376"
                    Case "383", "982"
                        CodEid = "000377"
                    Case "384", "983"
                        CodEid = "000378"
                    Case "379", "978"
                        CodEid = "000379"
                    Case "380", "979"
                        CodEid = "000380"
                End Select
            End If
        End If

        'kinhtes sumbaseis
        If Trim(RstRslt.Fields(14).Value) = "4169" Or Trim(RstRslt.Fields(14).Value) = "4161" Or Trim(RstRslt.Fields(14).Value) = "4162" Or Trim(RstRslt.Fields(14).Value) = "4163" Or Trim(RstRslt.Fields(14).Value) = "4164" Or Trim(RstRslt.Fields(14).Value) = "4165" Or Trim(RstRslt.Fields(14).Value) = "4166" Or Trim(RstRslt.Fields(14).Value) = "4167" Or Trim(RstRslt.Fields(14).Value) = "4168" Then
            ' This is the last rule, so for field 14 values from 4161 to 4169 it replaces anything
            ' set above. It takes characters 5 to 10 of the Count - 47 column and trims them.
            ' Example: "AB12345678" yields "345678".
            CodEid = Trim(Mid(RstRslt.Fields(RstRslt.Fields.Count - 47).Value, 5, 6))
        End If

    End Sub

End Module
