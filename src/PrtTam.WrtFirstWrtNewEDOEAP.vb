' Builds a fixed-width export file at a fixed path. WrtFirst_WrtNewEDOEAP opens file number 1. It
' then writes one 414-column record from the recordset's trailing fields (counted back from
' Fields.Count), form controls and the passed totals. WrtLast_WrtNewEDOEAP then adds an EOF line
' and closes the file. Both use file number 1, so the first must run before the last.
Partial Public Class PrtTam
    Inherits System.Windows.Forms.Form

    Private Sub WrtFirst_WrtNewEDOEAP(ByRef Tdays As Integer, ByRef Tapod As Integer, ByRef Teisf As Integer, ByRef RstRslt As ADODB.Recordset, ByRef J As Short, ByRef Ocomp As String)

        FlExtName = "C:\CSL01"
        ' When GetFile returns False, nothing is written and file 1 is not opened.
        If Not GetFile(Ocomp, "") Then
            Exit Sub
        End If
        FileOpen(1, FlExtName, OpenMode.Output, OpenAccess.Write, OpenShare.LockWrite)

        ' Each segment is space-padded or zero-filled to a fixed width; a value longer than its
        ' width gives StrDup a negative count, which raises an ArgumentException.
        Lin = "10101CSL01   01" & IIf(Eidos.SelectedIndex = 0, "01", "04") & "000ΚΕΝΤΡΙΚΗ ΥΠΗΡΕΣΙΑ ΕΔΟΕΑΠ"
        Lin = Lin & StrDup(70 - Len(Lin), Chr(32))

        ' A blank or ΑΤΟΜΙΚΗ value selects three fields 80, 30 and 30 wide; any other value uses
        ' the last field alone, 80 wide.
        If Trim(RstRslt.Fields(RstRslt.Fields.Count - 7).value) = "" Or Trim(RstRslt.Fields(RstRslt.Fields.Count - 7).value) = "ΑΤΟΜΙΚΗ" Then

            Lin = Lin & RstRslt.Fields(RstRslt.Fields.Count - 10).value & StrDup(80 - Len(RstRslt.Fields(RstRslt.Fields.Count - 10).value), Chr(32))
            Lin = Lin & RstRslt.Fields(RstRslt.Fields.Count - 9).value & StrDup(30 - Len(RstRslt.Fields(RstRslt.Fields.Count - 9).value), Chr(32))
            Lin = Lin & RstRslt.Fields(RstRslt.Fields.Count - 8).value & StrDup(30 - Len(RstRslt.Fields(RstRslt.Fields.Count - 8).value), Chr(32))
        Else
            Lin = Lin & RstRslt.Fields(RstRslt.Fields.Count - 1).value & StrDup(80 - Len(RstRslt.Fields(RstRslt.Fields.Count - 1).value), Chr(32))
        End If
        Lin = Lin & StrDup(210 - Len(Lin), Chr(32))

        ' Characters 5 to 14 of one field and the first 9 of another are trimmed and zero-filled
        ' to 10 and 9 digits.
        Lin = Lin & StrDup(10 - Len(Trim(Mid(RstRslt.Fields(RstRslt.Fields.Count - 11).value, 5, 10))), "0") & Trim(Mid(RstRslt.Fields(RstRslt.Fields.Count - 11).value, 5, 10))

        Lin = Lin & StrDup(9 - Len(Trim(Mid(RstRslt.Fields(RstRslt.Fields.Count - 12).value, 1, 9))), "0") & Trim(Mid(RstRslt.Fields(RstRslt.Fields.Count - 12).value, 1, 9))
        Wstr = Trim(RstRslt.Fields(RstRslt.Fields.Count - 15).value)

        ' Splits Wstr at its trailing digits: "ODOS 12" gives "ODOS " padded to 50 columns, then
        ' "12". Text ending in a non-digit is padded to 30, and an empty or all-digit value adds
        ' nothing. J is ByRef, so this loop changes the caller's J.
        For I = Len(Wstr) To 1 Step -1
            If Mid(Wstr, I, 1) >= "0" And Mid(Wstr, I, 1) <= "9" Then
                For J = I To 1 Step -1
                    If Mid(Wstr, J, 1) < "0" Or Mid(Wstr, J, 1) > "9" Then
                        Lin = Lin & Mid(Wstr, 1, J) & StrDup(50 - J, Chr(32)) & Mid(Wstr, J + 1, I - J + 1)
                        Exit For
                    End If
                Next
                Exit For
            Else
                Lin = Lin & Wstr & StrDup(30 - Len(Wstr), Chr(32))
                Exit For
            End If
        Next

        Lin = Lin & StrDup(289 - Len(Lin), Chr(32))

        Lin = Lin & RstRslt.Fields(RstRslt.Fields.Count - 13).value & StrDup(5 - Len(RstRslt.Fields(RstRslt.Fields.Count - 13).value), Chr(32))
        Lin = Lin & RstRslt.Fields(RstRslt.Fields.Count - 14).value & StrDup(30 - Len(RstRslt.Fields(RstRslt.Fields.Count - 14).value), Chr(32))
        ' Month and year appear twice, e.g. month 3, year 2024 gives 032024032024.
        Lin = Lin & IIf(Mon(0).Text <= 9, "0" & Mon(0).Text, Mon(0).Text) & Etos.Text & IIf(Mon(0).Text <= 9, "0" & Mon(0).Text, Mon(0).Text) & Etos.Text
        ' Totals are zero-filled to 8, 12 and 12 digits before the run date.
        Lin = Lin & StrDup(8 - Len(CStr(Tdays)), "0") & Tdays
        Wstr = CStr(Tapod)
        Lin = Lin & StrDup(12 - Len(Wstr), "0") & Wstr
        Wstr = CStr(Teisf)
        Lin = Lin & StrDup(12 - Len(Wstr), "0") & Wstr
        Lin = Lin & Format(Sdate, "ddMMyyyy")
        Lin = Lin & StrDup(414 - Len(Lin), Chr(32))
        PrintLine(1, Lin)
    End Sub

    Private Sub WrtLast_WrtNewEDOEAP(ByRef ComFnd As Boolean)

        ' ComFnd is reset only after the trailer is written and file 1 is closed.
        PrintLine(1, "EOF")
        FileClose(1)
        ComFnd = False
        ErrMess(43, "", "", 0)
        IntEdoeap.ShowDialog()

    End Sub

End Class
