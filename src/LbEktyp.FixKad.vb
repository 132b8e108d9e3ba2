' Derives a short code into Kad from the current row of an ADODB recordset, keyed mainly on the
' trimmed text of field 14. A first nested cascade picks a base code: either a fixed code for
' listed field-14 values, or text read from fields counted back from the end of the field list.
' Because of this, column positions depend on the recordset's total field count. Independent If
' statements then run in order and may overwrite Kad, so the last match wins.
Partial Module LbEktyp

    ''' <summary>
    ''' Kad is the only output and is overwritten on every path. The recordset must be on a valid
    ''' row with at least 47 fields, or the Count-minus indexes fall out of range.
    ''' </summary>
    Private Sub FixKad(ByRef RstRslt As ADODB.Recordset, ByVal Paket As String, ByRef Kad As String)
        If Trim(RstRslt.Fields(14).Value) = "047" Then
            Kad = "0720"
        Else
            If Trim(RstRslt.Fields(14).Value) = "076" Or Trim(RstRslt.Fields(14).Value) = "077" Then
                Kad = "0751"
            Else
                Select Case Trim(RstRslt.Fields(14).Value)
                    Case "565", "587", "561", "571"
                        Kad = "1945"
                    Case "586", "589", "590", "591"
                        Kad = "0038"
                    Case Else
                        ' When field 15 is zero, the field 26 from the end is used whole, with no
                        ' substring slicing.
                        If RstRslt.Fields(15).Value = 0 Then
                            Kad = Trim(RstRslt.Fields(RstRslt.Fields.Count - 26).Value)
                        Else
                            ' Mid(...,5,4) takes characters 5 to 8; for example "AB120011XY" gives
                            ' "0011". This rule applies only when field 14 is "025".
                            If (Trim(Mid(RstRslt.Fields(RstRslt.Fields.Count - 33).Value, 5, 4)) = "0011" Or Trim(Mid(RstRslt.Fields(RstRslt.Fields.Count - 45).Value, 5, 4)) = "0011") And Trim(RstRslt.Fields(14).Value) = "025" Then
                                Kad = "0012"
                            Else
                                ' InStr matches "9505" or "9506" anywhere in the value, not just
                                ' at position 5.
                                If InStr(1, RstRslt.Fields(RstRslt.Fields.Count - 34).Value, "9505") <> 0 Or InStr(1, RstRslt.Fields(RstRslt.Fields.Count - 34).Value, "9506") <> 0 Then
                                    Kad = "0014"
                                Else
                                    ' The slice from the field 45 from the end is preferred. The
                                    ' fallback slice from the field 33 from the end is used even
                                    ' when it is blank, so Kad can end up empty.
                                    If Trim(Mid(RstRslt.Fields(RstRslt.Fields.Count - 45).Value, 5, 4)) <> "" Then
                                        Kad = Trim(Mid(RstRslt.Fields(RstRslt.Fields.Count - 45).Value, 5, 4))
                                    Else
                                        Kad = Trim(Mid(RstRslt.Fields(RstRslt.Fields.Count - 33).Value, 5, 4))
                                    End If
                                End If
                            End If
                        End If
                End Select
            End If
        End If

        ' This runs after the whole cascade, so for field 14 "089" or "099" it replaces whatever
        ' the Case Else path produced.
        If (Trim(RstRslt.Fields(14).Value) = "089" Or Trim(RstRslt.Fields(14).Value) = "099") And RstRslt.Fields(RstRslt.Fields.Count - 44).Value = 1 Then Kad = "0051"
        ' A blank Paket means the three lists below are tested against field 14; otherwise Paket
        ' alone is tested. The field 44 from the end must equal 2 for the first two lists and 3
        ' for the third.
        If Trim(Paket) = "" Then
            If (Trim(RstRslt.Fields(14).Value) = "350" Or Trim(RstRslt.Fields(14).Value) = "368" Or Trim(RstRslt.Fields(14).Value) = "369" Or Trim(RstRslt.Fields(14).Value) = "370" Or Trim(RstRslt.Fields(14).Value) = "348" Or Trim(RstRslt.Fields(14).Value) = "349" Or Trim(RstRslt.Fields(14).Value) = "933" Or Trim(RstRslt.Fields(14).Value) = "934" Or Trim(RstRslt.Fields(14).Value) = "947" Or Trim(RstRslt.Fields(14).Value) = "948" Or Trim(RstRslt.Fields(14).Value) = "931" Or Trim(RstRslt.Fields(14).Value) = "932") And RstRslt.Fields(RstRslt.Fields.Count - 44).Value = 2 Then
                Kad = "0057"
            End If
            If (Trim(RstRslt.Fields(14).Value) = "1020" Or Trim(RstRslt.Fields(14).Value) = "1021" Or Trim(RstRslt.Fields(14).Value) = "1022" Or Trim(RstRslt.Fields(14).Value) = "1023" Or Trim(RstRslt.Fields(14).Value) = "1036" Or Trim(RstRslt.Fields(14).Value) = "1037" Or Trim(RstRslt.Fields(14).Value) = "1038" Or Trim(RstRslt.Fields(14).Value) = "1039") And RstRslt.Fields(RstRslt.Fields.Count - 44).Value = 2 Then
                Kad = "0071"
            End If
            If (Trim(RstRslt.Fields(14).Value) = "381" Or Trim(RstRslt.Fields(14).Value) = "382" Or Trim(RstRslt.Fields(14).Value) = "383" Or Trim(RstRslt.Fields(14).Value) = "384" Or Trim(RstRslt.Fields(14).Value) = "379" Or Trim(RstRslt.Fields(14).Value) = "380" Or Trim(RstRslt.Fields(14).Value) = "980" Or Trim(RstRslt.Fields(14).Value) = "981" Or Trim(RstRslt.Fields(14).Value) = "982" Or Trim(RstRslt.Fields(14).Value) = "983" Or Trim(RstRslt.Fields(14).Value) = "978" Or Trim(RstRslt.Fields(14).Value) = "979") And RstRslt.Fields(RstRslt.Fields.Count - 44).Value = 3 Then
                Kad = "0061"
            End If
        Else
            If (Trim(Paket) = "350" Or Trim(Paket) = "368" Or Trim(Paket) = "369" Or Trim(Paket) = "370" Or Trim(Paket) = "348" Or Trim(Paket) = "349" Or Trim(Paket) = "933" Or Trim(Paket) = "934" Or Trim(Paket) = "947" Or Trim(Paket) = "948" Or Trim(Paket) = "931" Or Trim(Paket) = "932") And RstRslt.Fields(RstRslt.Fields.Count - 44).Value = 2 Then
                Kad = "0057"
            End If
            If (Trim(Paket) = "1020" Or Trim(Paket) = "1021" Or Trim(Paket) = "1022" Or Trim(Paket) = "1023" Or Trim(Paket) = "1036" Or Trim(Paket) = "1037" Or Trim(Paket) = "1038" Or Trim(Paket) = "1039") And RstRslt.Fields(RstRslt.Fields.Count - 44).Value = 2 Then
                Kad = "0071"
            End If
            If (Trim(Paket) = "381" Or Trim(Paket) = "382" Or Trim(Paket) = "383" Or Trim(Paket) = "384" Or Trim(Paket) = "379" Or Trim(Paket) = "380" Or Trim(Paket) = "980" Or Trim(Paket) = "981" Or Trim(Paket) = "982" Or Trim(Paket) = "983" Or Trim(Paket) = "978" Or Trim(Paket) = "979") And RstRslt.Fields(RstRslt.Fields.Count - 44).Value = 3 Then
                Kad = "0061"
            End If
        End If

        ' This is the last override, so it beats every earlier assignment. It keeps the first four
        ' characters of the field 47 from the end; for example "12345" becomes "1234".
        If Trim(RstRslt.Fields(14).Value) = "4169" Or Trim(RstRslt.Fields(14).Value) = "4161" Or Trim(RstRslt.Fields(14).Value) = "4162" Or Trim(RstRslt.Fields(14).Value) = "4163" Or Trim(RstRslt.Fields(14).Value) = "4164" Or Trim(RstRslt.Fields(14).Value) = "4165" Or Trim(RstRslt.Fields(14).Value) = "4166" Or Trim(RstRslt.Fields(14).Value) = "4167" Or Trim(RstRslt.Fields(14).Value) = "4168" Then
            Kad = Trim(Mid(RstRslt.Fields(RstRslt.Fields.Count - 47).Value, 1, 4))
        End If

    End Sub

End Module
