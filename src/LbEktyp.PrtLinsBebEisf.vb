' Formats and derives values from the current row of an ADODB recordset for a printed report. One
' routine writes 17 padded text lines and a blank line through Lbprint, each paired with columns
' built from the row's first two fields. Another picks a code from a field counted back from the
' end of the row and lets rule checks on field 14 override it. A third builds a two-character
' value from another end-relative field, where one rule depends on the code passed in.
Partial Module LbEktyp
    Private Sub PrtLins_BebEisf(ByRef RstRslt As ADODB.Recordset, ByRef Prt As Lbprint, ByRef Lins() As String)
        ' Lins must hold at least 17 entries; each is padded to 80 characters, so a longer entry
        ' gives New String a negative count and throws.
        For I = 0 To 16
            ' Field 0 fills a 47-wide column and then a 10-wide one, and field 1 a final 10-wide
            ' one, making 67 characters when the values fit.
            Prt.PutLine(Lins(I) & New String(Chr(32), 80 - Len(Lins(I))) & "0    ", RstRslt.Fields(0).Value & New String(Chr(32), 47 - Len(RstRslt.Fields(0).Value)) & RstRslt.Fields(0).Value & New String(Chr(32), 10 - Len(RstRslt.Fields(0).Value)) & RstRslt.Fields(1).Value & New String(Chr(32), 10 - Len(RstRslt.Fields(1).Value)))
        Next
        Prt.PutLine(New String(Chr(32), 80) & "0    ", "")
    End Sub
    Private Sub FixCodEid_BebEisf(ByRef RstRslt As ADODB.Recordset, ByRef CodEid As String)
        ' The default comes from the field 22 places from the end; each matching rule below
        ' overwrites it, so the last match wins.
        CodEid = RstRslt.Fields(RstRslt.Fields.Count - 22).Value
        If RstRslt.Fields(RstRslt.Fields.Count - 23).Value = "9139" And (RstRslt.Fields(14).Value = "127" Or RstRslt.Fields(14).Value = "125") Then CodEid = "645030"
        If (RstRslt.Fields(RstRslt.Fields.Count - 23).Value = "5512" Or RstRslt.Fields(RstRslt.Fields.Count - 23).Value = "5522") And RstRslt.Fields(14).Value = "4171" Then CodEid = "933371"
        If (RstRslt.Fields(RstRslt.Fields.Count - 23).Value = "5512" Or RstRslt.Fields(RstRslt.Fields.Count - 23).Value = "5522") And RstRslt.Fields(14).Value = "4172" Then CodEid = "423220"
        If RstRslt.Fields(RstRslt.Fields.Count - 23).Value = "6421" And Trim(RstRslt.Fields(14).Value) = "015" Then CodEid = "933378"
        If (RstRslt.Fields(RstRslt.Fields.Count - 23).Value = "6011" Or RstRslt.Fields(RstRslt.Fields.Count - 23).Value = "6411") And Trim(RstRslt.Fields(14).Value) = "016" Then CodEid = "933379"
        If RstRslt.Fields(RstRslt.Fields.Count - 23).Value = "6011" And RstRslt.Fields(14).Value = "4178" Then CodEid = "933380"
        If RstRslt.Fields(RstRslt.Fields.Count - 23).Value = "6020" And Trim(RstRslt.Fields(14).Value) = "017" Then CodEid = "933381"
        If RstRslt.Fields(RstRslt.Fields.Count - 23).Value = "6601" And Trim(RstRslt.Fields(14).Value) = "018" Then CodEid = "933382"
        If RstRslt.Fields(RstRslt.Fields.Count - 23).Value = "6511" And Trim(RstRslt.Fields(14).Value) = "019" Then CodEid = "933383"
        If RstRslt.Fields(RstRslt.Fields.Count - 23).Value = "6511" And Trim(RstRslt.Fields(14).Value) = "020" Then CodEid = "933384"
        If RstRslt.Fields(RstRslt.Fields.Count - 23).Value = "6511" And Trim(RstRslt.Fields(14).Value) = "021" Then CodEid = "933385"
        ' This checks only the first three characters of field 14, whatever the other field holds.
        If Left(RstRslt.Fields(14).Value, 3) = "507" Then CodEid = "344310"
        If RstRslt.Fields(RstRslt.Fields.Count - 23).Value = "7511" And Trim(RstRslt.Fields(14).Value) = "2501" Then CodEid = "344317"
        If RstRslt.Fields(RstRslt.Fields.Count - 23).Value = "7511" And Trim(RstRslt.Fields(14).Value) = "501" Then CodEid = "344330"
    End Sub
    Private Sub FixEidAsf_BebEisf(ByRef RstRslt As ADODB.Recordset, ByRef Eidasf As String, ByVal CodEid As String)
        Eidasf = ""
        ' This pads the trimmed value to two characters with leading zeros, so "7" becomes "07";
        ' when field 14 is "4172" the result stays empty.
        If RstRslt.Fields(14).Value <> "4172" Then Eidasf = New String(Chr(48), 2 - Len(Trim(RstRslt.Fields(RstRslt.Fields.Count - 21).Value))) & Trim(RstRslt.Fields(RstRslt.Fields.Count - 21).Value)
        If RstRslt.Fields(RstRslt.Fields.Count - 23).Value = "9139" And RstRslt.Fields(14).Value = "125" Then Eidasf = "10"
        If RstRslt.Fields(RstRslt.Fields.Count - 23).Value = "9139" And CodEid = "419000" And RstRslt.Fields(14).Value = "103" Then
            ' The first six characters are compared as strings, so "200709..." falls in the
            ' inclusive range and gives "10".
            If Left(RstRslt.Fields(RstRslt.Fields.Count - 25).Value, 6) >= "200708" And Left(RstRslt.Fields(RstRslt.Fields.Count - 25).Value, 6) <= "200711" Then Eidasf = "10" Else Eidasf = "09"
        End If
    End Sub
End Module
