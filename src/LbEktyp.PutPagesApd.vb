' Writes a fixed-width ΑΠΔ submission file to C:\CSL01, then either hands it on for sending or
' burns it to disc. PutFrstPg_Apd opens file number 1, builds one header record from the
' recordset's trailing fields and the Sums totals, writes it and leaves the file open.
' PutLastPg_Apd must come after it, because it appends EOF and closes file 1. Any lines written to
' file 1 between the two calls land before EOF. Both routines share FlExtName, which holds the
' output path.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports System
Partial Module LbEktyp


    '   ----------------------------- Variables ------------------------------------

    ' =================  ΑΠΔ ===========================================================================================
    '   ----------------------------- Arrays --------------------------------------*
    '
    Private Sub PutFrstPg_Apd(ByVal RstRslt As ADODB.Recordset, ByVal BurnIt As Boolean, _
                                ByVal Etos As Integer, ByVal Amon As Byte, ByVal Emon As Byte, _
                                ByRef Sums(,) As Integer, ByRef PageNo As Short, ByVal Eidos As Short, ByVal EpikTamOnly As Byte)
        PageNo = PageNo + 1
        'The title 
        FlExtName = "C:\CSL01"
        ' When not burning, the company code in field 0 is checked first; on failure GetFile is
        ' cleared and the routine returns before any file is opened.
        If Not BurnIt Then
            If Not Lbmodule.GetFile(CStr(RstRslt.Fields(0).Value), "") Then
                GetFile = False
                Exit Sub
            End If
            GetFile = True
        End If

        ' ------------ Begin the 1st page
        FileOpen(1, FlExtName, OpenMode.Output, OpenAccess.Write, OpenShare.LockWrite)
        ' The prefix is followed by "1" when Eidos is 0, otherwise by Eidos+2 (Eidos 1 gives "3").
        ' Every padded field must fit its width, since New String throws on a negative count.
        Lin(0) = "10101CSL01   010" & IIf(Eidos = 0, CStr(Eidos + 1), CStr(Eidos + 2)) & Right(RstRslt.Fields(RstRslt.Fields.Count - 6).Value, 3) & RstRslt.Fields(RstRslt.Fields.Count - 1).Value & New String(" ", 30 - Len(RstRslt.Fields(RstRslt.Fields.Count - 1).Value))
        Lin(0) = Lin(0) & Space(70 - Len(Lin(0)))
        ' A blank or ΑΤΟΜΙΚΗ value in field Count-5 writes three name fields (80+30+30 wide); any
        ' other value writes one 80-wide field.
        If Trim(RstRslt.Fields(RstRslt.Fields.Count - 5).Value) = "" Or Trim(RstRslt.Fields(RstRslt.Fields.Count - 5).Value) = "ΑΤΟΜΙΚΗ" Then
            Lin(0) = Lin(0) & RstRslt.Fields(RstRslt.Fields.Count - 11).Value & New String(" ", 80 - Len(RstRslt.Fields(RstRslt.Fields.Count - 11).Value))
            Lin(0) = Lin(0) & RstRslt.Fields(RstRslt.Fields.Count - 10).Value & New String(" ", 30 - Len(RstRslt.Fields(RstRslt.Fields.Count - 10).Value))
            Lin(0) = Lin(0) & RstRslt.Fields(RstRslt.Fields.Count - 9).Value & New String(" ", 30 - Len(RstRslt.Fields(RstRslt.Fields.Count - 9).Value))
        Else
            Lin(0) = Lin(0) & RstRslt.Fields(RstRslt.Fields.Count - 12).Value & New String(" ", 80 - Len(RstRslt.Fields(RstRslt.Fields.Count - 12).Value))
        End If
        Lin(0) = Lin(0) & New String(" ", 210 - Len(Lin(0)))
        ' Characters 5 to 14 of field Count-7 are left-padded with zeros to 10; the first 9
        ' characters of field Count-8 are padded to 9.
        Lin(0) = Lin(0) & New String("0", 10 - Len(Trim(Mid(RstRslt.Fields(RstRslt.Fields.Count - 7).Value, 5, 10)))) & Trim(Mid(RstRslt.Fields(RstRslt.Fields.Count - 7).Value, 5, 10))
        Lin(0) = Lin(0) & New String("0", 9 - Len(Trim(Mid(RstRslt.Fields(RstRslt.Fields.Count - 8).Value, 1, 9)))) & Trim(Mid(RstRslt.Fields(RstRslt.Fields.Count - 8).Value, 1, 9))
        ' Στον -4 έχω το ΚΛΑΔΟ ΑΣΦΑΛΙΣΗΣ (που είναι από το 1 έως το 99 και πάνω από 30)
        Wstr = Trim(RstRslt.Fields(RstRslt.Fields.Count - 4).Value)
        ' Only the last character decides. If it is a digit, the text up to the last non-digit is
        ' padded to 50 and the trailing digits follow: "ABC 12" gives "ABC " plus 46 spaces, then
        ' "12". If it is not a digit, the whole text is padded to 30. All-digit or empty text
        ' appends nothing.
        For I = Len(Wstr) To 1 Step -1
            If Mid(Wstr, I, 1) >= "0" And Mid(Wstr, I, 1) <= "9" Then
                For J = I To 1 Step -1
                    If Mid(Wstr, J, 1) < "0" Or Mid(Wstr, J, 1) > "9" Then
                        Lin(0) = Lin(0) & Mid(Wstr, 1, J) & New String(" ", 50 - J) & Mid(Wstr, J + 1, I - J + 1)
                        Exit For
                    End If
                Next
                Exit For
            Else
                Lin(0) = Lin(0) & Wstr & New String(" ", 30 - Len(Wstr))
                Exit For
            End If
        Next
        ' Μετα (στον -3) έχω το κενό για το όνομα πακέτου
        Lin(0) = Lin(0) & New String(" ", 289 - Len(Lin(0)))
        ' Field Count-2 goes in unpadded, so its length shifts every later column.
        Lin(0) = Lin(0) & RstRslt.Fields(RstRslt.Fields.Count - 2).Value
        Lin(0) = Lin(0) & RstRslt.Fields(RstRslt.Fields.Count - 3).Value & New String(" ", 30 - Len(RstRslt.Fields(RstRslt.Fields.Count - 3).Value))
        ' The period is start month and year, then end month and year, each month two digits. Amon
        ' 4 and Emon 6 give "04" & Etos & "06" & Etos.
        Lin(0) = Lin(0) & IIf(Amon <= 9, "0" & Amon, CStr(Amon)) & CStr(Etos) & IIf(Emon <= 9, "0" & Emon, CStr(Emon)) & CStr(Etos)
        ' EpikTamOnly 1 writes eight zeros instead of the column-0 total over rows 0 to 2.
        If EpikTamOnly <> 1 Then
            Lin(0) = Lin(0) & New String("0", 8 - Len(CStr(Sums(0, 0) + Sums(1, 0) + Sums(2, 0)))) & CStr(Sums(0, 0) + Sums(1, 0) + Sums(2, 0))
        Else
            Lin(0) = Lin(0) & New String("0", 8)
        End If
        Wstr = CStr(Sums(0, 1) + Sums(1, 1) + Sums(2, 1))
        Lin(0) = Lin(0) & New String("0", 12 - Len(Wstr)) & Wstr
        Wstr = CStr(Sums(0, 2) + Sums(1, 2) + Sums(2, 2))
        Lin(0) = Lin(0) & New String("0", 12 - Len(Wstr)) & Wstr
        ' Sdate is stamped as ddMMyyyy and the record is padded to 414 characters.
        Lin(0) = Lin(0) & Format(Sdate, "ddMMyyyy")
        Lin(0) = Lin(0) & New String(" ", 414 - Len(Lin(0)))
        PrintLine(1, Lin(0))
    End Sub
    Private Sub PutLastPg_Apd(ByVal RstRslt As ADODB.Recordset, ByVal BurnIt As Boolean, ByRef AllOk As Boolean, _
                                ByVal Etos As Integer, ByVal Amon As Byte, ByVal Emon As Byte, ByVal PrtTeka As Boolean)
        ' The EOF line ends the file that PutFrstPg_Apd opened as number 1.
        PrintLine(1, "EOF")
        FileClose(1)
        If Not BurnIt Then
            ' ApdSel 2 shows message 43 and leaves AllOk unchanged.
            If ApdSel = 2 Then
                ErrMess(43, "", "", 0)
                Exit Sub
            End If
            AllOk = True
            If Trim(IkaCode) = "" Or Trim(IkaPass) = "" Then
                MsgBox("Ανύπαρκτα στοιχεία χρήστη για αποστολή ΑΠΔ. (Εταιρεία:" & RstRslt.Fields(0).Value & ")", MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
                AllOk = False
            End If
            If Dir(FlExtName) = "" Or FileLen(FlExtName) = 0 Then
                MsgBox("To αρχείο ΑΠΔ δεν υπάρχει. (Εταιρεία:" & RstRslt.Fields(0).Value & ")", MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
                AllOk = False
            End If
            ' And binds tighter than Or, so only a single month or a whole calendar quarter
            ' passes; 1–3 passes, 2–4 fails.
            If Not (Amon = 1 And Emon = 3 Or Amon = 4 And Emon = 6 Or Amon = 7 And Emon = 9 Or Amon = 10 And Emon = 12) And Amon <> Emon Then
                MsgBox("Λαθος στο ημερομηνιακό διάστημα.", MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
                AllOk = False
            End If

            If AllOk Then
                ' Saves the year and end month on the company row, doubling single quotes in the
                ' code so the SQL text stays valid.
                MisCon.Execute("Update Company Set ClockEtos=" & CStr(Etos) & ",ClockMon=" & CStr(Emon) & " Where Ccode='" & Replace(RstRslt.Fields(0).Value & "", "'", "''") & "'", , ADODB.CommandTypeEnum.adCmdText)
                EntTeka = PrtTeka
                InterApd.ShowDialog()
            End If
            Exit Sub
        End If
        ' The burning path calls BurnDVD without any of the checks above.
        BurnDVD()
    End Sub
End Module
