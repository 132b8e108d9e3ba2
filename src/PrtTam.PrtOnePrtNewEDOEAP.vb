' Prints one payroll record as fixed-width report lines, one labelled block per earnings category.
' CatKin1 first fills the per-category arrays Days, Apods and Eisf from Prtkin. Then each of 24
' slots in each of two groups that has earnings or contributions gets a common header from
' PrtComErg_PrtNewEDOEAP and a run of label and value lines, built in the shared strings Lin and
' Wstr. Amounts are held in hundredths and divided by 100 for display. Afterwards the arrays are
' zeroed and RstRslt moves to the next row, so each call consumes exactly one row.
#Region "Imports"

Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility
Imports System
Imports ADODB
Imports ADODB.LockTypeEnum
Imports ADODB.CursorTypeEnum
Imports ADODB.ConnectModeEnum

#End Region

Partial Public Class PrtTam
    Inherits System.Windows.Forms.Form

#Region "Declarations"

#End Region

#Region "Events"

    ''' <summary>
    ''' Days and Apods are indexed (slot 0-23, group 0-1) and Eisf is indexed (slot, side, group),
    ''' where side 0 is printed as the insured person's contributions and side 1 as the employer's.
    ''' PrimDats and AsthDats hold two dates as DDMMYYYY at positions 1 and 9, while ApenDats holds
    ''' two dates as YYYYMMDD at positions 1 and 9.
    ''' </summary>
    Private Sub PrtOne_PrtNewEDOEAP(ByRef Prt As Lbprint, ByRef RstRslt As Recordset, ByRef Prtkin As Lbprog.Kinrec, ByRef OneCnt As Byte, ByRef Apods(,) As Integer, ByRef Eisf(,,) As Integer, ByRef PrimDats As String, ByRef GetDoro As Boolean, ByRef AsthDats As String, ByRef Pos As Byte, ByRef Days(,) As Short, ByRef AnaDats As String, ByRef ApenDats As String, ByVal Teisf As Integer)

        Dim K As Byte
        Dim J As Byte
        CatKin1(Prtkin, Days, Apods, Eisf, Teisf, False)
        For J = 0 To 1
            For K = 0 To 23
                ' A slot is skipped only when its earnings and both contributions sum to zero, so
                ' a slot with days but no money prints nothing.
                If Apods(K, J) = 0 And Eisf(K, 0, J) + Eisf(K, 1, J) = 0 Then Continue For
                ' The header is printed again for every category block, not once per record.
                PrtComErg_PrtNewEDOEAP(RstRslt, Prt, Prtkin, OneCnt, Pos, GetDoro)
                Lin = "ΤΥΠΟΣ ΑΠΟΔΟΧΩΝ:      "
                ' Slot index K is mapped to a printed earnings-type code, and the order is not
                ' numeric: K=1 gives 004 while K=2 gives 003.
                Select Case K
                    Case 0
                        Lin = Lin & "001"
                    Case 1
                        Lin = Lin & "004"
                    Case 2
                        Lin = Lin & "003"
                    Case 3
                        Lin = Lin & "005"
                    Case 4
                        Lin = Lin & "009"
                    Case 5
                        ' Slot 5 prints the employment period from PrimDats before its type line,
                        ' then sets Lin to the complete 010 type line so the common padding below
                        ' prints it. For example, PrimDats "0103202031032020" prints 01/03/2020
                        ' and 31/03/2020.
                        Lin = "ΑΠΟ ΗΜ/ΝΙΑ ΑΠΑΣΧ:    "
                        If Mid(PrimDats, 1, 8) <> "" Then Lin = Lin & Mid(PrimDats, 1, 2) & "/" & Mid(PrimDats, 3, 2) & "/" & Mid(PrimDats, 5, 4)
                        Lin = Lin & Space(80 - Len(Lin))
                        Prt.PutLine(Lin & "0    ", "")
                        Lin = "ΕΩΣ ΗΜ/ΝΙΑ ΑΠΑΣΧ:    "
                        If Mid(PrimDats, 9, 8) <> "" Then Lin = Lin & Mid(PrimDats, 9, 2) & "/" & Mid(PrimDats, 11, 2) & "/" & Mid(PrimDats, 13, 4)
                        Lin = Lin & Space(80 - Len(Lin))
                        Prt.PutLine(Lin & "0    ", "")
                        Lin = "ΤΥΠΟΣ ΑΠΟΔΟΧΩΝ:      010"
                    Case 6
                        Lin = Lin & "006"
                    Case 7
                        Lin = Lin & "011"
                    Case 8
                        ' Slot 8 follows the same pattern with AsthDats and type code 008.
                        Lin = "ΑΠΟ ΗΜ/ΝΙΑ ΑΠΑΣΧ:    "
                        If Mid(AsthDats, 1, 8) <> "" Then Lin = Lin & Mid(AsthDats, 1, 2) & "/" & Mid(AsthDats, 3, 2) & "/" & Mid(AsthDats, 5, 4)
                        Lin = Lin & Space(80 - Len(Lin))
                        Prt.PutLine(Lin & "0    ", "")
                        Lin = "ΕΩΣ ΗΜ/ΝΙΑ ΑΠΑΣΧ:    "
                        If Mid(AsthDats, 9, 8) <> "" Then Lin = Lin & Mid(AsthDats, 9, 2) & "/" & Mid(AsthDats, 11, 2) & "/" & Mid(AsthDats, 13, 4)
                        Lin = Lin & Space(80 - Len(Lin))
                        Prt.PutLine(Lin & "0    ", "")
                        Lin = "ΤΥΠΟΣ ΑΠΟΔΟΧΩΝ:      008"
                    Case 9
                        ' The start date is printed only when its year and month match the
                        ' selected period, where Mon(0) is zero-padded to two digits. With Etos
                        ' "2021", Mon(0) "3" and ApenDats "2021031520210331", the key is "202103",
                        ' so 15/03/2021 is printed.
                        If VB.Left(ApenDats, 6) = Etos.Text & IIf(Val(Mon(0).Text) <= 9, "0" & Mon(0).Text, Mon(0).Text) Then
                            Lin = "ΑΠΟ ΗΜ/ΝΙΑ ΑΠΑΣΧ:    "
                            Lin = Lin & Mid(ApenDats, 7, 2) & "/" & Mid(ApenDats, 5, 2) & "/" & Mid(ApenDats, 1, 4)
                            Lin = Lin & Space(80 - Len(Lin))
                            Prt.PutLine(Lin & "0    ", "")
                        End If
                        ' The end date is checked separately against the same period, so a block
                        ' may show only one of the two dates. With the example above it prints
                        ' 31/03/2021.
                        If Mid(ApenDats, 9, 6) = Etos.Text & IIf(Val(Mon(0).Text) <= 9, "0" & Mon(0).Text, Mon(0).Text) Then
                            Lin = "ΕΩΣ ΗΜ/ΝΙΑ ΑΠΑΣΧ:    "
                            Lin = Lin & Mid(ApenDats, 15, 2) & "/" & Mid(ApenDats, 13, 2) & "/" & Mid(ApenDats, 9, 4)
                            Lin = Lin & Space(80 - Len(Lin))
                            Prt.PutLine(Lin & "0    ", "")
                        End If
                        Lin = "ΤΥΠΟΣ ΑΠΟΔΟΧΩΝ:      018"
                    Case 10
                        ' Field 2 of the current row is compared as a year to choose the type
                        ' code.
                        If RstRslt.Fields(2).Value = 2020 Then
                            Lin = Lin & "019" '02/01/2021 Έγινε επειδή στο 2020 θέλουν λεφτά παραπάνω από 2019
                        Else
                            Lin = Lin & "123"
                        End If
                    Case 11
                        Lin = Lin & "116"
                    Case 12
                        Lin = Lin & "901"
                    Case 13
                        Lin = Lin & "903"
                    Case 14
                        Lin = Lin & "902"
                    Case 15
                        Lin = Lin & "904"
                    Case 16
                        Lin = Lin & "908"
                    Case 17
                        ' Slot 17 repeats the PrimDats period lines, with type code 909.
                        Lin = "ΑΠΟ ΗΜ/ΝΙΑ ΑΠΑΣΧ:    "
                        If Mid(PrimDats, 1, 8) <> "" Then Lin = Lin & Mid(PrimDats, 1, 2) & "/" & Mid(PrimDats, 3, 2) & "/" & Mid(PrimDats, 5, 4)
                        Lin = Lin & Space(80 - Len(Lin))
                        Prt.PutLine(Lin & "0    ", "")
                        Lin = "ΕΩΣ ΗΜ/ΝΙΑ ΑΠΑΣΧ:    "
                        If Mid(PrimDats, 9, 8) <> "" Then Lin = Lin & Mid(PrimDats, 9, 2) & "/" & Mid(PrimDats, 11, 2) & "/" & Mid(PrimDats, 13, 4)
                        Lin = Lin & Space(80 - Len(Lin))
                        Prt.PutLine(Lin & "0    ", "")
                        Lin = "ΤΥΠΟΣ ΑΠΟΔΟΧΩΝ:      909"
                    Case 18
                        Lin = Lin & "905"
                    Case 19
                        Lin = Lin & "910"
                    Case 20
                        ' Slot 20 repeats the AsthDats period lines, with type code 907.
                        Lin = "ΑΠΟ ΗΜ/ΝΙΑ ΑΠΑΣΧ:    "
                        If Mid(AsthDats, 1, 8) <> "" Then Lin = Lin & Mid(AsthDats, 1, 2) & "/" & Mid(AsthDats, 3, 2) & "/" & Mid(AsthDats, 5, 4)
                        Lin = Lin & Space(80 - Len(Lin))
                        Prt.PutLine(Lin & "0    ", "")
                        Lin = "ΕΩΣ ΗΜ/ΝΙΑ ΑΠΑΣΧ:    "
                        If Mid(AsthDats, 9, 8) <> "" Then Lin = Lin & Mid(AsthDats, 9, 2) & "/" & Mid(AsthDats, 11, 2) & "/" & Mid(AsthDats, 13, 4)
                        Lin = Lin & Space(80 - Len(Lin))
                        Prt.PutLine(Lin & "0    ", "")
                        Lin = "ΤΥΠΟΣ ΑΠΟΔΟΧΩΝ:      907"
                End Select
                ' Each field line is padded to 80 columns and followed by a 5-character trailer.
                ' Text must stay within 80 characters, because Space does not accept a negative
                ' count.
                Lin = Lin & Space(80 - Len(Lin))
                Prt.PutLine(Lin & "0    ", "")
                Lin = "ΗΜΕΡΕΣ ΑΣΦΑΛΙΣΗΣ:    "
                ' The day count is converted to text and right-aligned in a 15-column field.
                Wstr = Days(K, J)
                Lin = Lin & Space(15 - Len(Wstr)) & Wstr
                Lin = Lin & Space(80 - Len(Lin))
                Prt.PutLine(Lin & "0    ", "")
                Lin = "ΗΜΕΡΟΜΙΣΘΙΟ:         "
                ' The daily wage is earnings divided by days, in hundredths. For example, 150000
                ' over 25 days gives 60.00. When days are zero, Wstr keeps the "0" from the day
                ' count line. The digit and group separators follow the current culture.
                If Days(K, J) <> 0 Then Wstr = VB.Format(Apods(K, J) / Days(K, J) / 100, "###,###,##0.00")
                Wstr = Space(15 - Len(Wstr)) & Wstr & " "
                Lin = Lin & Wstr
                Lin = Lin & Space(80 - Len(Lin))
                Prt.PutLine(Lin & "0    ", "")
                Lin = "ΑΠΟΔΟΧΕΣ:            "
                Wstr = VB.Format(Apods(K, J) / 100, "###,###,##0.00")
                ' A value longer than the 15-column field is replaced by 15 asterisks so the
                ' column layout holds.
                If Len(Wstr) > 15 Then Wstr = New String("*"c, 15)
                Wstr = Space(15 - Len(Wstr)) & Wstr & " "
                Lin = Lin & Wstr
                Lin = Lin & Space(80 - Len(Lin))
                Prt.PutLine(Lin & "0    ", "")
                Lin = "ΕΙΣΦΟΡΕΣ ΑΣΦΑΛΙΣΜ.:  "
                Wstr = VB.Format(Eisf(K, 0, J) / 100, "###,###,##0.00")
                If Len(Wstr) > 15 Then Wstr = New String("*"c, 15)
                Wstr = Space(15 - Len(Wstr)) & Wstr & " "
                Lin = Lin & Wstr
                Lin = Lin & Space(80 - Len(Lin))
                Prt.PutLine(Lin & "0    ", "")
                Lin = "ΕΙΣΦΟΡΕΣ ΕΡΓΟΔΟΤΗ:   "
                Wstr = VB.Format(Eisf(K, 1, J) / 100, "###,###,##0.00")
                If Len(Wstr) > 15 Then Wstr = New String("*"c, 15)
                Wstr = Space(15 - Len(Wstr)) & Wstr & " "
                Lin = Lin & Wstr
                Lin = Lin & Space(80 - Len(Lin))
                Prt.PutLine(Lin & "0    ", "")
                Lin = "ΣΥΝΟΛΙΚΕΣ ΕΙΣΦΟΡΕΣ:  "
                Wstr = VB.Format((Eisf(K, 0, J) + Eisf(K, 1, J)) / 100, "###,###,##0.00")
                If Len(Wstr) > 15 Then Wstr = New String("*"c, 15)
                Wstr = Space(15 - Len(Wstr)) & Wstr & " "
                Lin = Lin & Wstr
                Lin = Lin & Space(80 - Len(Lin))
                Prt.PutLine(Lin & "0    ", "")
                Lin = "ΕΠΙΔΟΤ.ΑΣΦΑΛ.(ΠΟΣΟ): "
                Wstr = "0,00"
                Wstr = Space(15 - Len(Wstr)) & Wstr & " "
                Lin = Lin & Wstr
                Lin = Lin & Space(80 - Len(Lin))
                Prt.PutLine(Lin & "0    ", "")
                Lin = "ΕΠΙΔΟΤΗΣΗ ΕΡΓΟΔ.(%): "
                ' Slots 0-11 print no employer subsidy, while slots 12-23 print a 100% subsidy.
                If K <= 11 Then
                    Wstr = "0,00"
                Else
                    Wstr = "100,00"
                End If
                Wstr = Space(15 - Len(Wstr)) & Wstr & " "
                Lin = Lin & Wstr
                Lin = Lin & Space(80 - Len(Lin))
                Prt.PutLine(Lin & "0    ", "")
                Lin = "ΕΠΙΔΟΤ.ΕΡΓΟΔ.(ΠΟΣΟ): "
                ' For subsidised slots, the subsidy amount is the total contributions. For
                ' example, K=13 with 5000 and 3000 prints 80.00.
                If K <= 11 Then
                    Wstr = "0,00"
                Else
                    Wstr = VB.Format((Eisf(K, 0, J) + Eisf(K, 1, J)) / 100, "###,###,##0.00")
                End If
                Wstr = Space(15 - Len(Wstr)) & Wstr & " "
                Lin = Lin & Wstr
                Lin = Lin & Space(80 - Len(Lin))
                Prt.PutLine(Lin & "0    ", "")
                Lin = "ΚΑΤΑΒΛ.ΕΙΣΦΟΡΕΣ:     "
                ' Paid contributions are the total for slots 0-11 and zero for subsidised slots,
                ' so subsidy plus paid always equals the total.
                If K <= 11 Then
                    Wstr = VB.Format((Eisf(K, 0, J) + Eisf(K, 1, J)) / 100, "###,###,##0.00")
                Else
                    Wstr = "0,00"
                End If
                If Len(Wstr) > 15 Then Wstr = New String("*"c, 15)
                Wstr = Space(15 - Len(Wstr)) & Wstr & " "
                Lin = Lin & Wstr
                Lin = Lin & Space(80 - Len(Lin))
                ' Only the last line of a block carries the "0#" trailer, and only when OneCnt is
                ' odd, for example 1, 3 or 5.
                If OneCnt = 1 Or ((OneCnt - 1) Mod 2) = 0 Then
                    Prt.PutLine(Lin & "0#   ", "")
                Else
                    Prt.PutLine(Lin & "0    ", "")
                End If
            Next
        Next
        ' Both groups of all 24 slots are cleared because the arrays are passed by reference.
        ' Without this, values from this row would remain in the caller's arrays on the next call.
        For I = 0 To 23
            Days(I, 0) = 0
            Apods(I, 0) = 0
            Eisf(I, 0, 0) = 0
            Eisf(I, 1, 0) = 0
            Days(I, 1) = 0
            Apods(I, 1) = 0
            Eisf(I, 0, 1) = 0
            Eisf(I, 1, 1) = 0
        Next
        ' Moving RstRslt here means the caller sees the next row as current when this method
        ' returns.
        RstRslt.MoveNext()

    End Sub

#End Region

End Class
