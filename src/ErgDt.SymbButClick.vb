' Covers several actions on an employee form. One action prints a report of agreement or allowance
' rates for the entered code pair, walking the periods from newest to oldest, with one block of
' detail lines per period. Other actions move the six visible fund rows between two halves of the
' twelve-slot arrays TamCods and TamAriMhtr, using IndexNo as the page offset. Further actions
' preset fund codes from a popup choice, step through the employee result set ErgRslt, and
' validate date, year and month fields on leave. The rest check age and fund flags and start a web
' lookup. Popups are driven by setting PopStr before LbPopUp.ShowDialog and then reading the
' 1-based PopSelected, where 0 means no choice.
Option Strict Off
Option Explicit On

Imports Norneto.Lbprog

Partial Public Class ErgDt
    Inherits System.Windows.Forms.Form

    Private Sub SymbBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SymbBut.Click
        Dim RecSym As New ADODB.Recordset
        Dim RstSymbRst As New ADODB.Recordset
        Dim LbPr As New Lbprint
        Dim Str1 As String
        Dim Str2(2) As String
        Dim xx As Short
        Dim y As Integer
        Dim Dvs As Integer
        Dim Lend As Short
        Dim Symb(29, 2) As String

        ' Both codes are required; if either is blank the click does nothing.
        If Trim(Escode.Text) = "" Or Trim(Espin.Text) = "" Then Exit Sub
        ' Only periods whose year Setos is at least ten years before the year of Sdate are kept;
        ' for an Sdate in 2020 the filter is Setos >= 2010. A keyset cursor is used so that
        ' RecordCount is known, and quotes are doubled for SQL.
        RecSym.Open("Select * From Symb " & "Where Scode='" & Replace(Escode.Text, "'", "''") & "' And Spin='" & Replace(Espin.Text, "'", "''") & "' " & "And Setos >=" & CStr(Year(Sdate) - 10) & " Order By Scode,Spin,Setos ASC ,Smon ASC", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
        If RecSym.RecordCount > 0 Then
            LbPr.MdiParent = Main
            LbPr.Show()
            LbPr.InitTitles("", "")
            ' Rows are read from the last one backwards, so the newest year and month print first;
            ' the loop stops at BOF.
            RecSym.MoveLast()
            Do
                ' Builds the base divisor from both codes, the fourth character of the year and
                ' the month. For codes 3 and 2, year 2015 and month 4, the sum is 3+2+5+4=14.
                Dvs = Val(Escode.Text) + Val(Espin.Text) + Val(Mid(RecSym.Fields(2).Value, 4, 1)) + RecSym.Fields(3).Value
                ' Fetches the detail rows for this single period.
                RstSymbRst.Open("Select * From SymbRst Where Scode='" & Replace(Escode.Text, "'", "''") & "' And Spin='" & Replace(Espin.Text, "'", "''") & "' And Setos=" & RecSym.Fields(2).Value & " And Smon=" & RecSym.Fields(3).Value & " Order By Scode,Spin,Setos,Smon,Saxia01", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
                If RstSymbRst.RecordCount > 0 Then
                    ' Fields 7 to 36 hold 30 headings, each split into three 13-character parts.
                    ' Symb is overwritten for every period that has details, so the titles built
                    ' later come from the last such period, which is the oldest one.
                    For xx = 7 To 36
                        Symb(xx - 7, 0) = Mid(RecSym.Fields(xx).Value, 1, 13)
                        Symb(xx - 7, 1) = Mid(RecSym.Fields(xx).Value, 14, 13)
                        Symb(xx - 7, 2) = Mid(RecSym.Fields(xx).Value, 27, 13)
                    Next xx
                    RstSymbRst.MoveFirst()
                    ' The header line pads fields 0 and 1 to 8 characters each, right-aligns the
                    ' month in 5 and pads the description to 70, then ends with the marker "1
                    ' ".
                    LbPr.PutLine(RstSymbRst.Fields(0).Value & New String(" ", 8 - Len(RstSymbRst.Fields(0).Value)) & RstSymbRst.Fields(1).Value & New String(" ", 8 - Len(RstSymbRst.Fields(1).Value)) & CStr(RstSymbRst.Fields(2).Value) & " " & New String(" ", 5 - Len(CStr(RstSymbRst.Fields(3).Value))) & CStr(RstSymbRst.Fields(3).Value) & " " & Trim(RecSym.Fields(4).Value) & New String(" ", 70 - Len(Trim(RecSym.Fields(4).Value))) & "1    ", "")
                    Do
                        ' Detail fields 4 to 33 map onto headings 0 to 29. Columns whose three
                        ' heading parts are all blank are skipped, so data cells stay aligned with
                        ' the title columns.
                        For xx = 4 To 33
                            If Not Trim(Symb(xx - 4, 0) & Symb(xx - 4, 1) & Symb(xx - 4, 2)) = "" Then
                                If xx = 4 Then
                                    ' The first column starts the line as a whole number
                                    ' right-aligned in 9 characters; a value longer than 9
                                    ' characters is shown as nine asterisks.
                                    Str1 = Format(RstSymbRst.Fields(4).Value, "########0")
                                    If Len(Str1) > 9 Then Str1 = New String("*", 9)
                                    Str2(0) = New String(" ", 9 - Len(Str1)) & Str1 & " "
                                Else
                                    y = RstSymbRst.Fields(xx).Value
                                    ' When field 6 equals 1, each column is divided by a divisor
                                    ' that grows by one per column. With Dvs=14 and xx=5, the
                                    ' value 1500 becomes 1500/15=100, and the Integer assignment
                                    ' rounds the result.
                                    If RecSym.Fields(6).Value = 1 Then y = y / (Dvs + xx - 4)
                                    ' Values are shown in hundredths: y=12345 prints as "123.45".
                                    Str1 = Format(y / 100, "#####0.00")
                                    If Len(Str1) > 9 Then Str1 = New String("*", 9)
                                    Str2(0) = Str2(0) & New String(" ", 9 - Len(Str1)) & Str1 & " "
                                End If
                            End If
                        Next xx
                        Str2(0) = Str2(0) & "4    "
                        LbPr.PutLine(Str2(0), "")
                        RstSymbRst.MoveNext()
                    Loop Until RstSymbRst.EOF
                    ' Each period block ends with a blank line at least 86 characters wide,
                    ' followed by the marker "4^   ".
                    LbPr.PutLine(New String(" ", IIf(Len(Str2(0)) < 86, 86, Len(Str2(0)))) & "4^   ", "")
                End If
                ' The detail recordset is closed on every pass so the same object can open the
                ' next period.
                RstSymbRst.Close()
                RecSym.MovePrevious()
            Loop Until RecSym.BOF
            ' Builds three title rows from the headings, using the first 9 characters of each part
            ' plus a separator. This gives each column 10 characters, matching the 9-character
            ' data cell plus its space. Lend adds 10 for every printed column.
            Str2(0) = ""
            Str2(1) = ""
            Str2(2) = ""
            For xx = 0 To 29
                If Not Trim(Symb(xx, 0) & Symb(xx, 1) & Symb(xx, 2)) = "" Then
                    Str2(0) = Str2(0) & Mid(Symb(xx, 0), 1, 9) & " "
                    Str2(1) = Str2(1) & Mid(Symb(xx, 1), 1, 9) & " "
                    Str2(2) = Str2(2) & Mid(Symb(xx, 2), 1, 9) & "|"
                    Lend = Lend + 10
                End If
            Next xx
            ' The print width never falls below 86, the minimum width of the separator line.
            If Lend < 86 Then Lend = 86
            LbPr.FixTitles("Ευρετήριο Συμβάσεων / Επιδομάτων", 0, False)
            LbPr.FixTitles("Σύμβαση|Πίνακας|Ετος|Μήνας|Περιγραφή                                                            |", 1, True)
            LbPr.FixTitles(Str2(0), 2, False)
            LbPr.FixTitles(Str2(1), 3, False)
            LbPr.FixTitles(Str2(2), 4, True)
            ' The computed width Lend and the five title rows set above are handed over before the
            ' pages are produced.
            LbPr.Initprint(Lend, 5, 0, 0, True, True, False, "", "Example Co", "")
            LbPr.PictPages()
        Else
            ' No rate rows found for the code pair.
            ErrMess(18, "", "", 0)
        End If
        RecSym.Close()
        RecSym = Nothing
        RstSymbRst = Nothing
    End Sub
    Private Sub TamBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TamBut.Click
        Dim Str As String
        Dim y As Byte
        ' The six boxes are saved into the current half first; without this, edits on the page
        ' being left would be lost.
        For y = 0 To 5
            TamCods(IndexNo + y) = EtamCod(y).Text
            TamAriMhtr(IndexNo + y) = EariMhtr(y).Text
        Next y
        ' IndexNo only alternates between 0 and 6, the first slot of each half.
        If IndexNo = 0 Then
            IndexNo = 6
        Else
            IndexNo = 0
        End If
        For y = 0 To 5
            EtamCod(y).Text = TamCods(IndexNo + y)
            LoadTameio(y)
            EariMhtr(y).Text = TamAriMhtr(IndexNo + y)
        Next y
        Str = "   Ταμεία (Σελίδα 1/2)                       Αριθμ.Μητρώου"
        ' Position 19 is the "1" of "1/2", so the label reads "2/2" on the second half.
        If Not IndexNo = 0 Then Mid(Str, 19, 1) = "2"
        Lbl(40).Text = Str
    End Sub
    Private Sub LoadQuanetiaTam()
        PopStr = "Π/Α Απλά|Π/Α Βαρέα|Π/Α Υπερβαρέα|Ν/Α Απλά|Ν/Α Βαρέα|Ν/Α Υπερβαρέα|Εξοδος|"
        LbPopUp.ShowDialog()
        ' Choice 7 (the last entry) or no choice leaves the codes untouched.
        If PopSelected = 7 Or PopSelected = 0 Then Exit Sub
        ' Choices fill slots from 1 upward. Slot 0 is never changed, and slots a choice does not
        ' assign keep their earlier values; choice 1, for example, leaves slots 5 to 8 as they
        ' were.
        Select Case PopSelected
            Case 1
                'ΥΠΑΛΛΗΛΟΙ ΑΠΛΑ
                TamCods(1) = "0402"
                TamCods(2) = "0403"
                TamCods(3) = "0404"
                TamCods(4) = "0421"
            Case 2
                'ΥΠΑΛΛΗΛΟΙ ΒΑΡΕΑ
                TamCods(1) = "0402"
                TamCods(2) = "0405"
                TamCods(3) = "0403"
                TamCods(4) = "0404"
                TamCods(5) = "0426"
                TamCods(6) = "0406"
                TamCods(7) = "0410"
            Case 3
                'ΥΠΑΛΛΗΛΟΙ ΥΠΕΡΒΑΡΕΑ
                TamCods(1) = "0402"
                TamCods(2) = "0407"
                TamCods(3) = "0403"
                TamCods(4) = "0404"
                TamCods(5) = "0427"
            Case 4
                'ΝΑΥΤΙΚΟΙ ΑΠΛΑ
                TamCods(1) = "0412"
                TamCods(2) = "0413"
                TamCods(3) = "0414"
                TamCods(4) = "0421"
            Case 5
                'ΝΑΥΤΙΚΟΙ ΒΑΡΕΑ
                TamCods(1) = "0412"
                TamCods(2) = "0415"
                TamCods(3) = "0413"
                TamCods(4) = "0414"
                TamCods(5) = "0426"
                TamCods(6) = "0406"
                TamCods(7) = "0410"
            Case 6
                'ΝΑΥΤΙΚΟΙ ΥΠΕΡΒΑΡΕΑ
                TamCods(1) = "0412"
                TamCods(2) = "0417"
                TamCods(3) = "0413"
                TamCods(4) = "0414"
                TamCods(5) = "0427"
        End Select
        ' Slot 9 is set for each of the six choices.
        TamCods(9) = "1136"
        Dim y As Byte
        ' Always returns to the first page so the boxes show slots 0 to 5 after the preset.
        IndexNo = 0
        For y = 0 To 5
            EtamCod(y).Text = TamCods(y)
            LoadTameio(y)
            EariMhtr(y).Text = TamAriMhtr(y)
        Next y
    End Sub
    Private Sub GetErgaz(ByVal NextOne As Boolean)
        On Error GoTo JumpHere
        ' The move is clamped: stepping past either end stays on the last or first record.
        If NextOne = True Then
            ErgRslt.MoveNext()
            If ErgRslt.EOF = True Then ErgRslt.MoveLast()
        Else
            ErgRslt.MovePrevious()
            If ErgRslt.BOF = True Then ErgRslt.MoveFirst()
        End If
        Gcode(11) = ErgRslt.Fields(1).Value & New String(" ", 10 - Len(ErgRslt.Fields(1).Value)) & ErgRslt.Fields(2).Value & New String(" ", 10 - Len(ErgRslt.Fields(2).Value))
        AdoRslt.Open("Select * From Ergaz Where Ccode='" & Replace(Trim(Mid(Gcode(11), 1, 10)), "'", "''") & "' And Ecode='" & Replace(Trim(Mid(Gcode(11), 11, 10)), "'", "''") & "'", MisCon, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        If AdoRslt.RecordCount > 0 Then LoadData()
        AdoRslt.Close()
JumpHere:
        ' Error 91 falls through and ends the routine; any other error resumes at the statement
        ' after the one that failed.
        If Err().Number = 91 Then
        Else
            Resume Next
        End If
        On Error GoTo 0
    End Sub
    Private Sub EstProg_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles EstProg.Enter
        EstProg.SelectionStart = 0
        EstProg.SelectionLength = EstProg.MaxLength
    End Sub
    Private Sub EstProg_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles EstProg.Leave
        Dim TmpStr As String

        ' When there is no Eepid text or PosExist is False, and the first Etsmede entry is
        ' selected, the date field is cleared.
        If (Trim(Eepid.Text) = "" Or PosExist = False) And Etsmede.SelectedIndex = 0 Then EstProg.Text = ""
        TmpStr = Trim(EstProg.Text)
        ' A non-empty text that FixDate rejects is cleared rather than kept.
        If Not TmpStr = "" And FixDate(TmpStr) = False Then TmpStr = ""
        EstProg.Text = TmpStr

    End Sub

    Private Sub EendProg_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles EendProg.Enter
        EendProg.SelectionStart = 0
        EendProg.SelectionLength = EendProg.MaxLength
    End Sub
    Private Sub EendProg_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles EendProg.Leave
        Dim TmpStr As String

        If (Trim(Eepid.Text) = "" Or PosExist = False) And Etsmede.SelectedIndex = 0 Then EendProg.Text = ""
        TmpStr = Trim(EendProg.Text)
        If Not TmpStr = "" And FixDate(TmpStr) = False Then TmpStr = ""
        EendProg.Text = TmpStr
    End Sub
    Private Sub EorEtos_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles EorEtos.Enter
        EorEtos.SelectionStart = 0
        EorEtos.SelectionLength = EorEtos.MaxLength
    End Sub
    Private Sub EorEtos_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles EorEtos.Leave
        ' The year must be four characters, otherwise it becomes "0". The check is repeated after
        ' FixNumTxt so the final text is either four characters or "0".
        If Not Len(EorEtos.Text) = 4 Then EorEtos.Text = "0"
        FixNumTxt(EorEtos, 0, False)
        If Not Len(EorEtos.Text) = 4 Then EorEtos.Text = "0"
        ' Once both year and month are non-zero, the label shows EsumDays plus SumDays. The start
        ' date is rewritten from "dd/mm/yyyy" to "ddmmyyyy", so "05/03/2018" becomes "05032018".
        If Not Val(EorEtos.Text) = 0 And Not Val(EorMhn.Text) = 0 Then Lbl(103).Text = Val(EsumDays.Text) + SumDays(Ccode.Text, Ecode.Text, Pros, Mid(EsymbStart.Text, 1, 2) & Mid(EsymbStart.Text, 4, 2) & Mid(EsymbStart.Text, 7, 4), Year(Sdate), Month(Sdate), True, False, False, Val(EorMhn.Text), Val(EorEtos.Text), True)
        If Not EorEtos.Text = "0" And Not EorMhn.Text = "0" Then MsgBox("Οι αποδοχές του εργαζομένου θα διατηρηθούν ως έχουν τον " & EorMhn.Text & "ο μήνα του " & EorEtos.Text & ".", MsgBoxStyle.Information, "ΠΡΟΣΟΧΗ")
    End Sub
    Private Sub EorMhn_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles EorMhn.Enter
        EorMhn.SelectionStart = 0
        EorMhn.SelectionLength = EorMhn.MaxLength
    End Sub
    Private Sub EorMhn_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles EorMhn.Leave
        FixNumTxt(EorMhn, 0, False)
        ' Months above 12 are reset to 0, which suppresses both the recount and the message.
        If Val(EorMhn.Text) > 12 Then EorMhn.Text = "0"
        If Not Val(EorEtos.Text) = 0 And Not Val(EorMhn.Text) = 0 Then Lbl(103).Text = Val(EsumDays.Text) + SumDays(Ccode.Text, Ecode.Text, Pros, Mid(EsymbStart.Text, 1, 2) & Mid(EsymbStart.Text, 4, 2) & Mid(EsymbStart.Text, 7, 4), Year(Sdate), Month(Sdate), True, False, False, Val(EorMhn.Text), Val(EorEtos.Text), True)
        If Not EorEtos.Text = "0" And Not EorMhn.Text = "0" Then MsgBox("Οι αποδοχές του εργαζομένου θα διατηρηθούν ως έχουν τον " & EorMhn.Text & "ο μήνα του " & EorEtos.Text & ".", MsgBoxStyle.Information, "ΠΡΟΣΟΧΗ")
    End Sub
    Private Sub ErgPlhr_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ErgPlhr.Click
        ErgPlhrSrch.MdiParent = Main
        ErgPlhrSrch.Show()
    End Sub
    Private Sub Check25Eton()
        If Not IsDate(EhmGenDt.Text) Then Exit Sub
        If EypalOrom.SelectedIndex <= 2 And Ergasia(11) = 1 Then
            Dim xx As Date
            Dim X As Double
            ' Builds the last day of Sdate's month as a "dd/mm/yyyy" string, padding the month
            ' with a zero below 10.
            xx = CDate(GetMaxMonthDay(Year(Sdate), Month(Sdate)) & "/" & IIf(Month(Sdate) <= 9, "0" & Month(Sdate), Month(Sdate)) & "/" & Year(Sdate))
            X = xx.ToOADate
            xx = CDate(EhmGenDt.Text)
            ' Converting the day difference to a date and back keeps the same day count. Dividing
            ' by 365 ignores leap days, so 9200 days gives about 25.2 years, which counts as over
            ' 25.
            xx = Date.FromOADate(X - xx.ToOADate)
            If xx.ToOADate / 365 > 25 Then
                MsgBox("Ο εργαζόμενος είναι μεγαλύτερος των 25 χρονών", MsgBoxStyle.Information, "ΠΡΟΣΟΧΗ")
            Else
                MsgBox("Ο εργαζόμενος είναι μικτότερος των 25 χρονών,πιθανόν ισχύει μείωση εργοδοτικών εισφορών.", MsgBoxStyle.Information, "ΠΡΟΣΟΧΗ")
            End If
        End If

    End Sub
    Private Sub EwrkArg_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles EwrkArg.CheckStateChanged
        If EwrkArg.CheckState = System.Windows.Forms.CheckState.Checked Then EwrkArg.Text = "Eργάζεται αργίες" Else EwrkArg.Text = "Δεν εργάζεται αργίες"
    End Sub
    Private Sub CheckTameia()
        ' Nothing is checked without the shared recordset or when the first EeisfTekm entry is
        ' selected.
        If IsNothing(RstRslt) Then Exit Sub

        If EeisfTekm.SelectedIndex = 0 Then Exit Sub
        Dim y As Byte
        For y = 0 To 11
            If Not Trim(TamCods(y)) = "" Then
                RstRslt.Open("Select Ttekm From Tam Where Tcode='" & Replace(TamCods(y), "'", "''") & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
                If RstRslt.RecordCount > 0 Then
                    ' The first fund whose Ttekm is 0 raises message 114 and stops the scan. The
                    ' recordset is closed here because Exit For skips the close at the end of the
                    ' loop.
                    If RstRslt.Fields(0).Value = 0 Then
                        ErrMess(114, "", "", 0)
                        RstRslt.Close()
                        Exit For
                    End If
                End If
                RstRslt.Close()
            End If
        Next y
    End Sub
    Private Sub IntAm_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles IntAm.Click
        Dim RecCo As New ADODB.Recordset

        PopStr = "Α.Μ.Κ.Α|Α.Φ.Μ.|Εξοδος|"
        LbPopUp.ShowDialog()
        If PopSelected = 3 Or PopSelected = 0 Then Exit Sub
        ' And binds tighter than Or, so choice 1 needs the first identifier box and choice 2 needs
        ' the second.
        If PopSelected = 1 And Trim(Eamk.Text) = "" Or PopSelected = 2 And Trim(Eafm.Text) = "" Then
            ErrMess(11, "", "", 0)
        ElseIf Trim(EtamCod(0).Text) = "" Then
            MsgBox("Συμπληρώστε το ταμείο του εργαζόμενου.", MsgBoxStyle.Information, "ΠΡΟΣΟΧΗ")
        Else
            RecCo.Open("Select CikaCode,CikaPass From Company Where Ccode='" & Replace(Trim(Ccode.Text), "'", "''") & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
            ' With no company row, IkaCode and IkaPass keep whatever values they already held.
            If RecCo.RecordCount > 0 Then
                IkaCode = Trim(RecCo.Fields(0).Value)
                IkaPass = Trim(RecCo.Fields(1).Value)
            End If
            RecCo.Close()
            RecCo = Nothing
            If Not IkaCode = "" And Not IkaPass = "" Then
                If MsgBox("Το πρόγραμμα θα συνδεθεί το ΙΚΑ γιά να βρεί τον Α.Μ.Α., Επώνυμο,Ονομα,Πατρώνυμο,Μητρωνυμο,ΑΦΜ και αν ο εργαζόμενος είναι παλαιός ή νέος.", MsgBoxStyle.YesNo + MsgBoxStyle.Information, "ΠΡΟΣΟΧΗ") = MsgBoxResult.No Then Exit Sub
                ' FrstPg is reset before navigating, and only after the user confirms.
                FrstPg = False
                WebBr.Navigate("https://apps.ika.gr/eWorkContracts/faces/secure/contracts.xhtml")
            Else
                MsgBox("Ανύπαρκτα στοιχεία χρήστη.", MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
            End If
        End If
    End Sub
End Class
