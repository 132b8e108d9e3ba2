' Prints a fixed-width listing of every record in AdoRslt through an Lbprint form opened as an MDI
' child of Main. Each record gives a main line, an address and codes line, an optional line from
' fields 18 and 19, up to four lines for codes packed in field 20 (each looked up in KadEfor over
' MisCon) and a closing blank line. Every line ends with a row tag such as "1", "2", "3" or "3^"
' and is paired with field 0 padded to 47 characters. After the loop the titles are fixed and the
' printout is set up and paged. An empty result shows message 18 instead.
Imports ADODB

Partial Public Class LbCompSrch
    Inherits System.Windows.Forms.Form

    Private Sub PrtEyret()
        Dim Eyret As New Lbprint
        Dim AdoVpo As New ADODB.Recordset
        Dim Param1 As String, Tmpline As String, bara As String, barpo As String
        If AdoRslt.RecordCount > 0 Then
            Eyret.MdiParent = Main
            Eyret.Show()
            Eyret.InitTitles("LbCompDt", "Εταιρεία")
            ' The RecordCount check above guarantees at least one row, so the Do...Loop Until body
            ' can run before EOF is tested.
            AdoRslt.MoveFirst()
            Do
                Param1 = ""
                bara = ""
                Tmpline = ""
                ' Takes up to 10 characters after the "0001" marker. For example,
                ' "XX0001123456789" finds the marker at 3, reads from position 7 and gives
                ' "123456789".
                If InStr(1, AdoRslt.Fields(15).Value, "0001") <> 0 Then bara = Trim(Mid(AdoRslt.Fields(15).Value, InStr(1, AdoRslt.Fields(15).Value, "0001") + 4, 10))
                Param1 = Trim(AdoRslt.Fields(8).Value) & " " & Trim(AdoRslt.Fields(9).Value) & " " & Trim(AdoRslt.Fields(10).Value)
                ' Cut to 55 so that the padding to 56 on the second line always leaves at least
                ' one space.
                If Len(Param1) > 55 Then Param1 = Microsoft.VisualBasic.Left(Param1, 55)
                Tmpline = Trim(AdoRslt.Fields(12).Value) & " " & Trim(AdoRslt.Fields(13).Value)
                If Len(Tmpline) > 36 Then Tmpline = Microsoft.VisualBasic.Left(Tmpline, 36)
                ' Fields 5 and 6 print as, for example, "5/07" with the second value zero-padded.
                ' When field 5 is zero, nine spaces are printed instead. Field 4 equal to 1 prints
                ' the yes word.
                Eyret.PutLine(AdoRslt.Fields(0).Value & New String(" ", 11 - Len(AdoRslt.Fields(0).Value)) & AdoRslt.Fields(1).Value & New String(" ", 40 - Len(AdoRslt.Fields(1).Value)) & IIf(AdoRslt.Fields(5).Value <> 0, CStr(AdoRslt.Fields(5).Value) & "/" & IIf(AdoRslt.Fields(6).Value <= 9, "0" & CStr(AdoRslt.Fields(6).Value), CStr(AdoRslt.Fields(6).Value)) & "  ", New String(" ", 9)) & IIf(AdoRslt.Fields(4).Value = 1, "Ναι    ", "Όχι    ") & AdoRslt.Fields(7).Value & New String(" ", 15 - Len(AdoRslt.Fields(7).Value)) & AdoRslt.Fields(11).Value & New String(" ", 13 - Len(AdoRslt.Fields(11).Value)) & Tmpline & New String(" ", 37 - Len(Tmpline)) & bara & New String(" ", 10 - Len(bara)) & "1    ", AdoRslt.Fields(0).Value & New String(" ", 47 - Len(AdoRslt.Fields(0).Value)))
                Eyret.PutLine(New String(" ", 11) & Param1 & New String(" ", 56 - Len(Param1)) & AdoRslt.Fields(16).Value & New String(" ", 20 - Len(AdoRslt.Fields(16).Value)) & "/" & AdoRslt.Fields(17).Value & New String(" ", 20 - Len(AdoRslt.Fields(17).Value)) & " " & AdoRslt.Fields(2).Value & New String(" ", 20 - Len(AdoRslt.Fields(2).Value)) & "/" & AdoRslt.Fields(3).Value & New String(" ", 12 - Len(AdoRslt.Fields(3).Value)) & "2    ", AdoRslt.Fields(0).Value & New String(" ", 47 - Len(AdoRslt.Fields(0).Value)))
                If Not IsDBNull(AdoRslt.Fields(18).Value) Then
                    If Trim(AdoRslt.Fields(18).Value) <> "" Then Eyret.PutLine(New String(" ", 67) & AdoRslt.Fields(18).Value & New String(" ", 30 - Len(AdoRslt.Fields(18).Value)) & "/" & AdoRslt.Fields(19).Value & New String(" ", 30 - Len(AdoRslt.Fields(19).Value)) & New String(" ", 15) & "3    ", AdoRslt.Fields(0).Value & New String(" ", 47 - Len(AdoRslt.Fields(0).Value)))
                End If
                ' Field 20 holds four 12-character slots starting at positions 1, 13, 25 and 37.
                ' Blank slots are skipped.
                For I = 0 To 3
                    If Trim(Mid(AdoRslt.Fields(20).Value, (I * 12) + 1, 12)) <> "" Then
                        ' Single quotes in the code are doubled so the SQL string literal stays
                        ' intact.
                        AdoVpo.Open("Select KadPer1+KadPer2 From KadEfor Where KadCode='" & Replace(Trim(Mid(AdoRslt.Fields(20).Value, (I * 12) + 1, 12)), "'", "''") & "'", MisCon, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockReadOnly, -1)
                        If AdoVpo.RecordCount > 0 Then
                            barpo = Trim(Mid(AdoRslt.Fields(20).Value, (I * 12) + 1, 12)) & " " & AdoVpo.Fields(0).Value
                            ' Forcing the text to exactly 132 characters makes 11 + 132 = 143
                            ' columns, which is the width passed to Initprint.
                            If Len(barpo) > 132 Then
                                barpo = Microsoft.VisualBasic.Left(barpo, 132)
                            Else
                                barpo = barpo & New String(" ", 132 - Len(barpo))
                            End If
                            Eyret.PutLine(New String(" ", 11) & barpo & "3    ", AdoRslt.Fields(0).Value & New String(" ", 47 - Len(AdoRslt.Fields(0).Value)))
                        End If
                        ' Closing the recordset on each pass lets the same AdoVpo be reopened for
                        ' the next slot.
                        AdoVpo.Close()
                    End If
                Next I
                ' Separator row after each record, spanning the full 143 columns.
                Eyret.PutLine(New String(" ", 143) & "3^   ", "")
                AdoRslt.MoveNext()
            Loop Until AdoRslt.EOF
            Eyret.FixTitles("Ευρετήριο Εταιρειών", 0, False)
            ' Title rows 1 to 3 match the row tags written on the data lines.
            Eyret.FixTitles("Κωδικός   |Επωνυμία                               |Κλείδωμα|Ενεργή|Α.Φ.Μ.        |Τηλέφωνο    |Υπευθυνος                           |Α.Μ. ΙΚΑ  |", 1, True, 0, 1)
            Eyret.FixTitles("          |Διεύθυνση                                              |Κωδικοί ΤΑΞΙΣ                             Κωδικοί ΙΚΑ                      |", 2, True)
            Eyret.FixTitles("                                                                  |Κωδικοί ΣΕΠΕ                                                               |", 3, True)
            Eyret.Initprint(143, 4, 0, 0, True, True, False, "", "Demo Firm Ltd", "")
            Eyret.PictPages()
        Else
            ErrMess(18, "", "", 0)
        End If
    End Sub
End Class
