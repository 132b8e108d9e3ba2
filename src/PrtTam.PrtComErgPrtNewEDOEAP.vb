' Prints one employee's block of fixed-width lines to an Lbprint from the current row of an ADODB
' recordset. Most columns are found by their offset from the end of the field list, so the order
' of the trailing columns matters. PrtComErg_PrtNewEDOEAP writes the per-employee lines and, on
' some records, calls PrtCommon2_PrtNewEDOEAP for a two-line header; both build their text in the
' class-level Lin and Wstr. Every line is padded to 80 characters and ends with "0    ".
' AskDoro_PrtNewEDOEAP turns the month in Mon(0) into a Yes/No flag, the same kind of Boolean that
' the period line reads as GetDoro.
Imports ADODB
Imports Microsoft.VisualBasic.Compatibility
Partial Public Class PrtTam
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' OneCnt is a running counter kept by the caller and advanced here by one per call, and Pos
    ''' selects which Kpaket entry is printed.
    ''' </summary>
    Private Sub PrtComErg_PrtNewEDOEAP(ByRef RstRslt As ADODB.Recordset, _
                         ByRef Prt As Lbprint, ByRef Prtkin As Lbprog.Kinrec, _
                         ByRef OneCnt As Byte, ByRef Pos As Byte, _
                         ByRef GetDoro As Boolean)
        ' The header is written only when OneCnt is odd on entry: 0 skips it, 1 prints it, 2 skips
        ' it, 3 prints it.
        If OneCnt <> 0 And (OneCnt - 1) Mod 2 = 0 Then PrtCommon2_PrtNewEDOEAP(RstRslt, Prt)
        OneCnt = OneCnt + 1
        Prt.PutLine(New String(Chr(32), 80) & "0    ", "")
        Lin = "ΑΡ.ΠΑΡΑΡΤ./ΚΑΔ:      0000/" & Kad.Text
        ' Pads to column 80; a label plus value longer than 80 characters makes the count
        ' negative, and New String then throws.
        Lin = Lin & New String(Chr(32), 80 - Len(Lin))
        Prt.PutLine(Lin + "0    ", "")
        Lin = "ΑΡΙΘΜ.ΜΗΤΡΩΟΥ.ΑΣΦ:   "

        ' Keeps at most 10 characters, cuts at the first "*", then left-pads with zeros to 15, so
        ' "12345*9" becomes "12345" and then "000000000012345".
        Wstr = Trim(Mid(RstRslt.Fields(RstRslt.Fields.Count - 3).Value, 1, 10))
        Dim I As Byte = InStr(1, Wstr, "*")
        If I <> 0 Then Wstr = Strings.Left(Wstr, I - 1)
        Lin = Lin & New String(Chr(48), 15 - Len(Wstr)) & Wstr


        Lin = Lin & New String(Chr(32), 80 - Len(Lin))
        Prt.PutLine(Lin + "0    ", "")
        Lin = "Α.Μ.Κ.Α:             "
        Wstr = Trim(RstRslt.Fields(RstRslt.Fields.Count - 17).Value)
        ' Left-pads to 11 digits, so "1234567890" prints as "01234567890"; a value longer than 11
        ' characters would make the count negative.
        Lin = Lin & New String(Chr(48), 11 - Len(Wstr)) & Wstr
        Lin = Lin & New String(Chr(32), 80 - Len(Lin))
        Prt.PutLine(Lin + "0    ", "")
        Lin = "ΕΠΩΝΥΜΟ:             " & RstRslt.Fields(RstRslt.Fields.Count - 6).Value
        Lin = Lin & New String(Chr(32), 80 - Len(Lin))
        Prt.PutLine(Lin + "0    ", "")
        Lin = "ΟΝΟΜΑ:               " & RstRslt.Fields(RstRslt.Fields.Count - 5).Value
        Lin = Lin & New String(Chr(32), 80 - Len(Lin))
        Prt.PutLine(Lin + "0    ", "")
        Lin = "ONOMA ΠΑΤΡΟΣ:        " & RstRslt.Fields(RstRslt.Fields.Count - 4).Value
        Lin = Lin & New String(Chr(32), 80 - Len(Lin))
        Prt.PutLine(Lin + "0    ", "")
        Lin = "ΟΝΟΜΑ ΜΗΤΡΟΣ:        " & RstRslt.Fields(RstRslt.Fields.Count - 18).Value
        Lin = Lin & New String(Chr(32), 80 - Len(Lin))
        Prt.PutLine(Lin + "0    ", "")
        ' Splits the stored value at positions 1-2, 3-4 and 5-8, so "01021980" prints as
        ' "01/02/1980".
        Lin = "ΗΜ/ΝΙΑ ΓΕΝΝΗΣΗΣ:     " & Mid(RstRslt.Fields(RstRslt.Fields.Count - 19).Value, 1, 2) & "/" & Mid(RstRslt.Fields(RstRslt.Fields.Count - 19).Value, 3, 2) & "/" & Mid(RstRslt.Fields(RstRslt.Fields.Count - 19).Value, 5, 4)
        Lin = Lin & New String(Chr(32), 80 - Len(Lin))
        Prt.PutLine(Lin + "0    ", "")
        Lin = "Α.Φ.Μ.:              " & Strings.Left(RstRslt.Fields(RstRslt.Fields.Count - 20).Value, 9)
        Lin = Lin & New String(Chr(32), 80 - Len(Lin))
        Prt.PutLine(Lin + "0    ", "")
        ' A stored 0 prints ΟΧΙ and any other value prints ΝΑΙ; the next flag follows the same
        ' rule.
        Lin = "ΠΛΗΡΕΣ ΩΡΑΡΙΟ:       " & IIf(RstRslt.Fields(RstRslt.Fields.Count - 22).Value = 0, "ΟΧΙ", "ΝΑΙ")
        Lin = Lin & New String(Chr(32), 80 - Len(Lin))
        Prt.PutLine(Lin + "0    ", "")
        Lin = "ΟΛΕΣ ΟΙ ΕΡΓΑΣΙΜΕΣ:   " & IIf(RstRslt.Fields(RstRslt.Fields.Count - 21).Value = 0, "ΟΧΙ", "ΝΑΙ")
        Lin = Lin & New String(Chr(32), 80 - Len(Lin))
        Prt.PutLine(Lin + "0    ", "")
        Lin = "ΚΥΡΙΑΚΕΣ:        :   " & Prtkin.Kkyriak
        Lin = Lin & New String(Chr(32), 80 - Len(Lin))
        Prt.PutLine(Lin + "0    ", "")
        Lin = "ΚΩΔΙΚΌΣ ΕΙΔΙΚΟΤΗΤΑΣ: " & RstRslt.Fields(RstRslt.Fields.Count - 16).Value
        Lin = Lin & New String(Chr(32), 80 - Len(Lin))
        Prt.PutLine(Lin + "0    ", "")
        Lin = "ΕΙΔ.ΠΕΡΙΠΤ.ΑΣΦΑΛ.:   "
        Lin = Lin & RstRslt.Fields(RstRslt.Fields.Count - 23).Value
        Lin = Lin & New String(Chr(32), 80 - Len(Lin))
        Prt.PutLine(Lin + "0    ", "")
        Lin = "ΠΑΚΕΤΟ ΚΑΛΥΨΗΣ:      " & Prtkin.Kpaket(Pos)
        Lin = Lin & New String(Chr(32), 80 - Len(Lin))
        Prt.PutLine(Lin + "0    ", "")
        ' Field 4 equal to 1 or 2 marks a bonus record. With the bonus answer Yes, month 4 of type
        ' 1 prints as period 5, and month 12 of type 2 prints as 1 of the record's next year. Otherwise the
        ' record's own month/year is used.
        If GetDoro And (RstRslt.Fields(4).Value = 1 Or RstRslt.Fields(4).Value = 2) Then
            If RstRslt.Fields(4).Value = 1 Then
                If RstRslt.Fields(3).Value = 4 Then
                    Lin = "ΜΙΣΘΟΛ.ΠΕΡΙΟΔΟΣ:     5/" & RstRslt.Fields(2).Value
                Else
                    Lin = "ΜΙΣΘΟΛ.ΠΕΡΙΟΔΟΣ:     " & RstRslt.Fields(3).Value & "/" & RstRslt.Fields(2).Value
                End If
            End If
            If RstRslt.Fields(4).Value = 2 Then
                If RstRslt.Fields(3).Value = 12 Then
                    ' Val turns the year text into a number before adding one, so a December 2020
                    ' record prints as "1/2021".
                    Lin = "ΜΙΣΘΟΛ.ΠΕΡΙΟΔΟΣ:     1/" & (Val(RstRslt.Fields(2).Value) + 1)
                Else
                    Lin = "ΜΙΣΘΟΛ.ΠΕΡΙΟΔΟΣ:     " & RstRslt.Fields(3).Value & "/" & RstRslt.Fields(2).Value
                End If
            End If
        Else
            Lin = "ΜΙΣΘΟΛ.ΠΕΡΙΟΔΟΣ:     " & RstRslt.Fields(3).Value & "/" & RstRslt.Fields(2).Value
        End If
        Lin = Lin & New String(Chr(32), 80 - Len(Lin))
        Prt.PutLine(Lin + "0    ", "")
    End Sub


    Private Sub PrtCommon2_PrtNewEDOEAP(ByRef RstRslt As ADODB.Recordset, _
                                                      ByRef Prt As Lbprint)
        ' Takes ten characters starting at the fifth, which skips the first four.
        Lin = "Α.Μ.Ε.:" & Mid(RstRslt.Fields(RstRslt.Fields.Count - 11).Value, 5, 10) & " "
        Lin = Lin & "Α.Φ.Μ.:" & Mid(RstRslt.Fields(RstRslt.Fields.Count - 12).Value, 1, 13)
        Lin = Lin & New String(Chr(32), 80 - Len(Lin))
        ' Only this header line passes Fields(0) as PutLine's second argument; every other line
        ' passes an empty string.
        Prt.PutLine(Lin + "0    ", RstRslt.Fields(0).Value)
        ' Both ends of the range use the same Mon(0) and Etos values, so the header always shows a
        ' single month.
        Lin = "ΑΠΟ ΜΗΝΑ/ΕΤΟΣ:" & Mon(0).Text & "/" & Etos.Text & " ΕΩΣ ΜΗΝΑ/ΕΤΟΣ:" & Mon(0).Text & "/" & Etos.Text
        Lin = Lin & New String(Chr(32), 80 - Len(Lin))
        Prt.PutLine(Lin + "0    ", "")
    End Sub

    Private Sub AskDoro_PrtNewEDOEAP(ByRef GetDoro As Boolean)
        ' Any month other than 4, 5, 12 or 1 leaves the flag False with no prompt, and so does
        ' non-numeric text, which Val reads as 0.
        GetDoro = False
        ' For months 4 and 12 the prompt adds vbDefaultButton2, so No is the default; for months 5
        ' and 1 the first button, Yes, stays the default.
        If Val(Mon(0).Text) = 4 Then GetDoro = (MsgBox("Να συμπεριληφθούν οι αποδοχές του Δώρου Πάσχα στην ΑΠΔ;", MsgBoxStyle.Information + MsgBoxStyle.YesNo + vbDefaultButton2, "ΠΡΟΣΟΧΗ") = vbYes)
        If Val(Mon(0).Text) = 5 Then GetDoro = (MsgBox("Να μεταφερθούν οι αποδοχές του Δώρου Πάσχα στην ΑΠΔ;", MsgBoxStyle.Information + MsgBoxStyle.YesNo, "ΠΡΟΣΟΧΗ") = vbYes)
        If Val(Mon(0).Text) = 12 Then GetDoro = (MsgBox("Να συμπεριληφθούν οι αποδοχές του Δώρου Χριστουγέννων στην ΑΠΔ;", MsgBoxStyle.Information + MsgBoxStyle.YesNo + vbDefaultButton2, "ΠΡΟΣΟΧΗ") = vbYes)
        If Val(Mon(0).Text) = 1 Then GetDoro = (MsgBox("Να μεταφερθούν οι αποδοχές του Δώρου Χριστουγέννων στην ΑΠΔ;", MsgBoxStyle.Information + MsgBoxStyle.YesNo, "ΠΡΟΣΟΧΗ") = vbYes)
    End Sub

End Class
