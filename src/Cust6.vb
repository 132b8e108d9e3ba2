' Imports payroll entries for one chosen month and year from an Excel sheet, one employee per row,
' into the payroll tables. The user picks a .xls file, confirms, and ImportXlsFile then walks the
' sheet's rows, calling CalcErg for each. CalcErg finds the employee by company code and tax
' number, fills a Kinrec from the sheet's columns, recalculates it, and replaces that employee's
' stored rows for the month. The fields Rslt, Lin, Excel and Sheet carry state between
' ImportXlsFile and CalcErg.
Option Strict Off
Option Explicit On

Imports ADODB
Imports Excel = Microsoft.Office.Interop.Excel
Imports VB = Microsoft.VisualBasic
Partial Public Class Cust6
	Inherits System.Windows.Forms.Form
	''' <summary>
	''' Rslt is opened in CalcErg for each row, passed to LoadKinErg, and closed at the end of that
	''' row; ImportXlsFile also closes it if an error leaves it open.
	''' </summary>
	Dim Rslt As New ADODB.Recordset
	''' <summary>
	''' Current worksheet row; data starts at row 2, below the header row.
	''' </summary>
	Dim Lin As Long
	Dim KeyPr, FldCnt As Short
    Dim Excel As Excel.Application
    Dim Sheet As Excel.Worksheet
    Private Sub Mon_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Mon.Enter
        ' Selects the whole text on entry so that typing replaces the month instead of appending
        ' to it.
        Dim Cecn As Short = Mon.MaxLength
        Mon.SelectionStart = 0
        Mon.SelectionLength = Cecn
    End Sub
    Private Sub Mon_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Mon.Leave
        FixNumTxt((Mon), 0, False)
        ' A month of 0, one above 12, or text that Val reads as 0 falls back to the month of
        ' Sdate.
        If Val(Mon.Text) = 0& Or Val(Mon.Text) > 12 Then Mon.Text = VB.DateAndTime.Month(Sdate)
    End Sub
    Private Sub Etos_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Etos.Enter
        Dim Cecn As Short = Etos.MaxLength
        Etos.SelectionStart = 0
        Etos.SelectionLength = Cecn
    End Sub
    Private Sub Etos_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Etos.Leave
        FixNumTxt((Etos), 0, False)
        ' Any year shorter than four characters is replaced by the year of Sdate, so a value such
        ' as 24 never reaches the import.
        If Len(Trim(Etos.Text)) < 4 Then
            Etos.Text = VB.DateAndTime.Year(Sdate)
            Exit Sub
        End If
    End Sub
    Private Sub ExitBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ExitBut.Click
        Rslt = Nothing
        Dispose()
    End Sub
    Private Sub Cust6_KeyDown(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        ' Modifier keys sit above bit 16 of KeyData, so Shift+F3 gives Shift = 1 and is ignored;
        ' only a plain F3 opens the file dialog.
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        If KeyCode = System.Windows.Forms.Keys.F3 And Shift = 0 Then
            eventArgs.Handled = True
            Find_Click(Find, New System.EventArgs())
        End If
    End Sub
    Private Sub Cust6_KeyPress(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        ' Escape closes the form exactly as the exit button does.
        If KeyAscii = System.Windows.Forms.Keys.Escape Then ExitBut_Click(ExitBut, New System.EventArgs())
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub
	Private Sub Cust6_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		' Centres the form horizontally in the main client area and places it a third of the way
		' down.
		Me.Left = CInt((MainClWid - Me.Width) / 2)
		Me.Top = CInt((MainClHei - Me.Height) / 3)
		KeyPr = 0
        FixColors(Me)
		CountCtrls((Me), FldCnt)
        Etos.Text = VB.DateAndTime.Year(Sdate)
        Mon.Text = VB.DateAndTime.Month(Sdate)
    End Sub
    Private Sub Find_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Find.Click
        On Error GoTo Err1
        ComDlgOpen.FileName = ""
        ComDlgOpen.Filter = "Αρχείο Excell|*.xls"
        ComDlgOpen.FilterIndex = 1
        If ComDlgOpen.ShowDialog = System.Windows.Forms.DialogResult.Cancel Then
            MsgBox("Η ενέργεια ακυρώθηκε.", MsgBoxStyle.OkOnly, "Πρόβλημα Αρχείου")
            Exit Sub
        End If
        ' Paths longer than 50 characters are rejected with an error message instead of being
        ' stored in XlsFile.
        If Len(ComDlgOpen.FileName) > 50 Then
            ErrMess(15, "", "", 0)
        Else
            XlsFile.Text = ComDlgOpen.FileName
        End If
        Exit Sub
Err1:
        MsgBox(Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
    End Sub
    Private Sub UpdBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles UpdBut.Click
        ' An import needs a chosen file; the confirmation that follows warns that the employees'
        ' existing entries for the month will be deleted.
        If Trim(XlsFile.Text) = "" Then ErrMess(10, "", "", 0) : Exit Sub
        Dim Grec As Short = MsgBox("Το πρόγραμμα θα ενημερώσει τις κινήσεις μισθοδοσίας από το περιεχόμενο του αρχείου. " & "Αν υπάρχουν στον μήνα κινήσεις των εργαζομένων που περιλαμβάνονται στα αρχείο," & _
        "αυτές θα διαγραφούν.", MsgBoxStyle.Information Or MsgBoxStyle.YesNo, "ΠΡΟΣΟΧΗ")
        If Grec = MsgBoxResult.No Then Exit Sub
        Call ImportXlsFile()
    End Sub
    Private Sub ImportXlsFile()
        On Error GoTo Err1
        Excel = CreateObject("Excel.Application")
        Excel.Workbooks.Open(Me.XlsFile.Text)
        Sheet = Excel.Worksheets(1)
        ' Row 2 is always processed; the loop stops only after a row, once the next row's column 2
        ' is empty.
        Lin = 2
        Do
            CalcErg()
            Lin = Lin + 1
            Me.Label.Text = "Aa=" & CStr(Lin - 1)
            Me.Label.Refresh()
            If Sheet.Cells(Lin, 2) = "" Then Exit Do
        Loop

        Excel.Workbooks.Close()
        Excel.Application.Quit()
        MsgBox("Η μεταφορά ολοκληρώθηκε.", MsgBoxStyle.Information, "Εισαγωγή κινήσεων")
' Reached both on success, with Err.Number 0 so no message shows, and on any error, including the
' cancel raised in CalcErg, so the cleanup below runs in both cases.
Err1:
        If Err.Number Then
            MsgBox(Err.Description, MsgBoxStyle.Critical)
        End If
        ' An error inside CalcErg skips its own Rslt.Close, so the recordset is closed here to
        ' keep it from staying open.
        If Rslt.State = ADODB.ObjectStateEnum.adStateOpen Then Rslt.Close()
        Sheet = Nothing
        Excel = Nothing
    End Sub
    Private Sub CalcErg()
        Dim Erg As Kinrec
        Erg.Initialize()
        ZeroKinRec(Erg, True)
        ' Column 1 holds the company code and column 3 the tax number; together they select the
        ' employee.
        Dim Ccode As String = Sheet.Cells(Lin, 1)
        Dim Ecode As String = ""
        Dim Cmd As New ADODB.Command
        Cmd.ActiveConnection = MisCon
        Cmd.CommandText = "Select * From Ergaz Where Ccode=? And Eafm=?"
        Cmd.Parameters.Append(Cmd.CreateParameter("Ccode", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, 255, Ccode))
        Cmd.Parameters.Append(Cmd.CreateParameter("Eafm", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, 255, Trim(Sheet.Cells(Lin, 3))))
        Rslt.Open(Cmd, , ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
        If Rslt.RecordCount > 0 Then
            Ecode = Rslt.Fields(0).Value
        Else
            ' Choosing OK leaves Ecode empty, so the row is skipped; Cancel raises an error that
            ' ends the whole import through ImportXlsFile's handler.
            If MsgBox("Ο εργαζόμενος με ΑΦΜ=" & Trim(Sheet.Cells(Lin, 3)) & " δεν υπαρχει.", MsgBoxStyle.OkCancel Or MsgBoxStyle.Information, "ΠΡΟΣΟΧΗ") = MsgBoxResult.Cancel Then
                Err.Raise(vbObjectError + 1, , "Η ενέργεια ακυρώθηκε.")
            End If
        End If
        If Ccode <> "" And Ecode <> "" Then
            Erg.Ketos = Val(Etos.Text)
            Erg.Kmonth = Val(Mon.Text)
            Erg.Kapod = 0
            ' The regular entry uses Kapod 0; the entry built from columns 10 to 12 uses Kapod 6.
            LoadKinErg(Erg, Rslt, True, False, True, True, False)
            ' Days are stored twice: Khmeres scaled by 1000, e.g. 12.5 days gives 12500, and Kdays
            ' unscaled.
            Erg.Khmeres = Sheet.Cells(Lin, 8) * 1000
            Erg.Kdays = Sheet.Cells(Lin, 8)
            ' For IypalOrom 1, 25 days sets Ifull; otherwise 17 to under 25 gives Iweek 4, e.g. 20
            ' days, 9 to 16 gives Iweek 3, and 8 or fewer gives Iweek 2.
            If Erg.IypalOrom = 1 Then
                If Erg.Kdays = 25 Then Erg.Ifull = 1 : Erg.Iweek = 0
                If Erg.Kdays >= 17 And Erg.Kdays < 25 Then Erg.Ifull = 0 : Erg.Iweek = 4
                If Erg.Kdays > 8 And Erg.Kdays < 17 Then Erg.Ifull = 0 : Erg.Iweek = 3
                If Erg.Kdays <= 8 Then Erg.Ifull = 0 : Erg.Iweek = 2
            End If
            ' For IypalOrom 0 the full-month value is 26, so 25 days gives Iweek 4 here; more than
            ' 26 days matches no rule and leaves Ifull and Iweek as loaded.
            If Erg.IypalOrom = 0 Then
                If Erg.Kdays = 26 Then Erg.Ifull = 1 : Erg.Iweek = 0
                If Erg.Kdays >= 17 And Erg.Kdays < 26 Then Erg.Ifull = 0 : Erg.Iweek = 4
                If Erg.Kdays > 8 And Erg.Kdays < 17 Then Erg.Ifull = 0 : Erg.Iweek = 3
                If Erg.Kdays <= 8 Then Erg.Ifull = 0 : Erg.Iweek = 2
            End If
            Erg.Kkyriak = Sheet.Cells(Lin, 9)
            ' Hours are stored times 100; column 15 is subtracted here and added to Khours(7),
            ' e.g. 10 - 2 + 1 = 9 hours gives 900.
            Erg.Khours(5) = (Sheet.Cells(Lin, 13) - Sheet.Cells(Lin, 15) + Sheet.Cells(Lin, 18)) * 100
            Erg.Khours(6) = (Sheet.Cells(Lin, 14) + Sheet.Cells(Lin, 19)) * 100
            Erg.Khours(7) = (Sheet.Cells(Lin, 15) + Sheet.Cells(Lin, 20)) * 100
            Erg.Khours(0) = Sheet.Cells(Lin, 16) * 100
            Erg.Khours(8) = Sheet.Cells(Lin, 22) * 100
            Erg.KhoursSyn(0) = 140
            Erg.Khours(9) = Sheet.Cells(Lin, 23) * 100
            Erg.KhoursSyn(1) = 140
            Erg.Khours(10) = Sheet.Cells(Lin, 24) * 100
            Erg.KhoursSyn(2) = 140
            Erg.Khours(11) = Sheet.Cells(Lin, 25) * 100
            Erg.KhoursSyn(3) = 140
            CalcMis(Erg, 1, False, False, False)
            ' Deleting the employee's rows for the same year, month and entry type first makes a
            ' repeated import replace the entries instead of duplicating them.
            ExecDelete("Delete From Kins Where Ccode=? And Ecode=? And Ketos=" & Erg.Ketos & _
                    " And Kmonth=" & Erg.Kmonth & " And Kapod=0", Erg.Ccode, Erg.Ecode)
            ExecDelete("Delete From KinsIst Where Ccode=? And Ecode=? And Ietos=" & Erg.Ketos & _
                    " And Imonth=" & Erg.Kmonth & " And Iapod=0", Erg.Ccode, Erg.Ecode)
            ExecDelete("Delete From KinsApd Where Ccode=? And Ecode=? And Aetos=" & Erg.Ketos & _
                    " And Amonth=" & Erg.Kmonth & " And AapodType=0", Erg.Ccode, Erg.Ecode)

            InsertBasics(Erg)
            UpdateKins(Erg)
            UpdateKinsIst(Erg)
            UpdateKinsApd(Erg)
            UpdateKinsHmer(Erg)
            UpdateKinsYper(Erg)

            ' A nonzero column 10 adds a second entry with Kapod 6, whose dates come from columns
            ' 11 and 12.
            If Val(Sheet.Cells(Lin, 10)) <> 0& Then

                Erg.Ketos = Val(Etos.Text)
                Erg.Kmonth = Val(Mon.Text)
                Erg.Kapod = 6
                LoadKinErg(Erg, Rslt, True, False, True, True, False)
                Erg.Khmeres = Sheet.Cells(Lin, 10) * 1000
                Erg.Kdays = Sheet.Cells(Lin, 10)
                ' Dates are stored as ddMMyyyy text; a cell that CDate cannot read raises an error
                ' that stops the import.
                Erg.Kadeia(0) = Format(CDate(Sheet.Cells(Lin, 11)), "ddMMyyyy")
                Erg.Kadeia(1) = Format(CDate(Sheet.Cells(Lin, 12)), "ddMMyyyy")
                CalcMis(Erg, 1, False, False, False)
                ExecDelete("Delete From Kins Where Ccode=? And Ecode=? And Ketos=" & Erg.Ketos & _
                        " And Kmonth=" & Erg.Kmonth & " And Kapod=6", Erg.Ccode, Erg.Ecode)
                ExecDelete("Delete From KinsIst Where Ccode=? And Ecode=? And Ietos=" & Erg.Ketos & _
                        " And Imonth=" & Erg.Kmonth & " And Iapod=6", Erg.Ccode, Erg.Ecode)
                ExecDelete("Delete From KinsApd Where Ccode=? And Ecode=? And Aetos=" & Erg.Ketos & _
                        " And Amonth=" & Erg.Kmonth & " And AapodType=6", Erg.Ccode, Erg.Ecode)
                InsertBasics(Erg)
                UpdateKins(Erg)
                UpdateKinsIst(Erg)
                UpdateKinsApd(Erg)
                UpdateKinsHmer(Erg)
                UpdateKinsYper(Erg)
            End If

        End If
        ' Closed on every completed row, whether or not it was found, so the next row can reopen
        ' Rslt.
        Rslt.Close()
    End Sub
    ''' <summary>
    ''' Runs a DELETE whose first two placeholders are bound, in order, to the company code and the
    ''' employee code.
    ''' </summary>
    Private Sub ExecDelete(ByVal Sql As String, ByVal Ccode As String, ByVal Ecode As String)
        Dim Cmd As New ADODB.Command
        Cmd.ActiveConnection = MisCon
        Cmd.CommandText = Sql
        Cmd.CommandType = ADODB.CommandTypeEnum.adCmdText
        Cmd.Parameters.Append(Cmd.CreateParameter("Ccode", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, 255, Ccode))
        Cmd.Parameters.Append(Cmd.CreateParameter("Ecode", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, 255, Ecode))
        Cmd.Execute()
    End Sub
End Class
