''' <summary>
''' Imports one month of time rows from an Excel sheet into payroll movements, one employee at a
''' time. Find (or F3) picks the file; UpdBut asks for confirmation; CheckXlsFile validates every
''' row and fixes the year and month; then ImportXlsFile groups consecutive rows by their column-1
''' value. For each employee it runs PreLoad to load the record and lay the weekly schedule onto a
''' 42-slot Monday-start grid, CalcErg to reconcile the file with that schedule and derive hours,
''' and LoadKin and CalcKin to fill Kin and replace the month's stored rows. The methods pass data
''' through class fields and arrays held outside the class, and they share the I, J and K fields as
''' loop counters, so EnhmKinYper and CalcHM2 depend on J as CalcYper leaves it.
''' </summary>
Public Class ImpKinXls1
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' PreLoad opens and closes this recordset once per employee; ExitBut_Click drops the
    ''' reference.
    ''' </summary>
    Private Rslt As New ADODB.Recordset
    Dim KeyPr As Short
    Dim Kin As Lbprog.Kinrec
    ''' <summary>
    ''' The first index is the grid slot (0 to 41). The second index selects a measure: 0 worked
    ''' hours, 1 hours between 22:00 and 06:00 on an ordinary day, 2 other hours on a Sunday or
    ''' listed holiday, 3 night hours on a Sunday or holiday, 4 the first two hours of daily excess,
    ''' 5 any daily excess beyond those two. CalcAllHours fills 0 to 3 and CalcYper fills 4 and 5.
    ''' </summary>
    Dim Xhours(41, 5) As Single
    ''' <summary>
    ''' CheckXlsFile sets Etos and Mhnas from the first row's date, and every later method builds
    ''' its month from them.
    ''' </summary>
    Dim Etos As Short
    Dim Mhnas As Byte
    Dim FldCnt As Short
    ''' <summary>
    ''' Element 0 counts the Monday-to-Friday dates of the month and element 1 the
    ''' Monday-to-Saturday dates; PreLoad fills both, and LoadKin compares Xdays(0) with element 0.
    ''' </summary>
    Dim WorkDays(1) As Byte
    ''' <summary>
    ''' Xdays(0) counts worked in-month days not flagged in Wadia; CalcErg fills it and CalcYper
    ''' lowers it. Xdays(1) counts scheduled days that PreLoad found outside the active hire range.
    ''' </summary>
    Dim Xdays(1) As Integer
    ''' <summary>
    ''' Xores(0) sums the worked hours of the month's active days; Xores(1) sums the same hours with
    ''' each day capped at Wmo.
    ''' </summary>
    Dim Xores(1) As Single
    ''' <summary>
    ''' Holds one "0"/"1" character per day of the month, set to "1" for each date that appears in
    ''' the file.
    ''' </summary>
    Dim Wread As String
    ''' <summary>
    ''' Wo1/Wm1 hold the parsed hour and minute of a shift start, and Wo2/Wm2 those of its end;
    ''' element 0 is the first shift and element 1 the second.
    ''' </summary>
    Dim Wo1(1) As Short
    Dim Wm1(1) As Short
    Dim Wo2(1) As Short
    Dim Wm2(1) As Short
    Dim HoursDay As Single
    Dim Wdate(1) As Date
    ''' <summary>
    ''' These are shared loop counters. EnhmKinYper and CalcHM2 read J as the current grid day set
    ''' by CalcYper's loops, so changing J inside those loops would shift which Wores and Xhours
    ''' slot they use.
    ''' </summary>
    Dim I As Short
    Dim J As Short
    Dim K As Byte
    Dim PenthErg As Boolean
    ''' <summary>
    ''' Counts the grid slots before day 1 in its Monday-start week; day d of the month lives in
    ''' slot d + DatPos - 1.
    ''' </summary>
    Dim DatPos As Short
    ''' <summary>
    ''' Holds the first week's carried shortfall plus its daily excess, which CalcYper subtracts
    ''' from that week's Zapus or Zepipl.
    ''' </summary>
    Dim LstWeekDiff As Single
    ''' <summary>
    ''' Holds the month totals of Xhours columns 1, 2 and 3, which LoadKin writes into Khours(5) to
    ''' Khours(7).
    ''' </summary>
    Dim Shours(2) As Single
    Dim Xplhres As Byte
    Dim Xfull As Byte
    Dim Xpenth As Byte
    Dim Xweek As Byte
    Dim Zdays As Byte
    ''' <summary>
    ''' For the current week, element 0 holds the raw total and element 1 the total after daily
    ''' excess, extra days and the 40-hour cap are removed.
    ''' </summary>
    Dim Zweek(2) As Single
    Dim Zapus As Single
    Dim Zepipl As Single
    Dim Zyper(1) As Single
    Dim ZyperErg As Single
    Dim Smin As Short

    ''' <summary>
    ''' Escape also arrives here through the KeyPress handler.
    ''' </summary>
    Private Sub ExitBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ExitBut.Click
        Rslt = Nothing
        Me.Dispose()
    End Sub
    Private Sub ImpKinXls1_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        ' KeyData keeps the modifier flags above bit 16 (Shift &H10000, Control &H20000, Alt
        ' &H40000), so this division gives 0 only when no modifier is held. F3 alone then opens
        ' the file picker.
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        If KeyCode = System.Windows.Forms.Keys.F3 And Shift = 0 Then
            eventArgs.Handled = True
            Find_Click(Find, New System.EventArgs())
        End If
    End Sub
    Private Sub ImpKinXls1_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        ' Escape closes the form by the same path as the Exit button.
        If KeyAscii = System.Windows.Forms.Keys.Escape Then ExitBut_Click(ExitBut, New System.EventArgs())
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub
    Private Sub ImpKinXls1_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' Centres the form inside the area given by MainClWid and MainClHei.
        Me.Left = (MainClWid - Me.Width) / 2
        Me.Top = (MainClHei - Me.Height) / 2
        KeyPr = 0
        FixColors(Me)
        CountCtrls(Me, FldCnt)
        ' Ccode must hold Scomp before LoadFrmComp is called with it.
        Ccode.Text = Scomp
        LoadFrmComp(Me, Ccode.Text, Cepon.Text)
        ' Kin starts empty here; PreLoad fills it again for each employee.
        Kin.Initialize()
    End Sub
    Private Sub Find_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Find.Click
        On Error GoTo ERR1
        ComDlgOpen.FileName = ""
        ComDlgOpen.Filter = "Αρχείο Excell|*.xls"
        ComDlgOpen.FilterIndex = 1
        ' Cancelling shows a message and leaves XlsFile unchanged.
        If ComDlgOpen.ShowDialog() = System.Windows.Forms.DialogResult.Cancel Then
            MsgBox("Η ενέργεια ακυρώθηκε.", MsgBoxStyle.OkOnly, "Πρόβλημα Αρχείου")
            GoTo EXITP
        End If
        ' A path longer than 50 characters is rejected through ErrMess(15), and XlsFile keeps its
        ' previous value.
        If Len(ComDlgOpen.FileName) > 50 Then
            ErrMess(15, "", "", 0)
        Else
            XlsFile.Text = ComDlgOpen.FileName
        End If
        GoTo EXITP
ERR1:
        MsgBox(Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
EXITP:
        On Error GoTo 0
    End Sub
    ''' <summary>
    ''' Nothing is written unless a file is chosen and the user answers Yes to the warning that the
    ''' listed employees' existing movements for the month will be deleted.
    ''' </summary>
    Private Sub UpdBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles UpdBut.Click
        If Trim(XlsFile.Text) = "" Then
            ErrMess(10, "", "", 0)
            Exit Sub
        End If
        If MsgBox("Το πρόγραμμα θα ενημερώσει τις κινήσεις μισθοδοσίας από το περιεχόμενο του αρχείου. Αν υπάρχουν στον μήνα κινήσεις των εργαζομένων που περιλαμβάνονται στα αρχείο,αυτές θα διαγραφούν.", MsgBoxStyle.Information + MsgBoxStyle.YesNo, "ΠΡΟΣΟΧΗ") = MsgBoxResult.No Then Exit Sub
        ' Validation runs as a separate full pass first, so a bad row stops the import before any
        ' employee's movements are deleted.
        If Not CheckXlsFile() Then Exit Sub
        ImportXlsFile()
    End Sub

    ''' <summary>
    ''' Reads the first worksheet from row 2 until the first row whose column 3 is empty. Column 1
    ''' holds an identifier, column 3 a date, columns 4 and 5 required times, and columns 6 and 7
    ''' optional times. The function returns False at the first bad row.
    ''' </summary>
    Private Function CheckXlsFile() As Boolean
        On Error GoTo ERR1

        Dim Objxls As Microsoft.Office.Interop.Excel.Application
        Dim WrkBook As Microsoft.Office.Interop.Excel.Workbook
        Dim WrkSht As Microsoft.Office.Interop.Excel.Worksheet
        Dim Wrow As Integer
        Dim XlsAfm, WEcode As String
        Dim WDateStr As String
        Dim WTime As Date
        Dim isOk As Boolean

        CheckXlsFile = True
        Etos = 0
        Mhnas = 0
        Objxls = New Microsoft.Office.Interop.Excel.Application
        WrkBook = Objxls.Workbooks.Open(XlsFile.Text)
        WrkSht = Objxls.Worksheets(1)
        Wrow = 2
        isOk = True
        Do
            ' A blank column 1 keeps the previous row's result, because such a row is read as
            ' belonging to the employee above it, as in ImportXlsFile.
            If Trim(WrkSht.Cells(Wrow, 1).value) <> "" Then
                XlsAfm = WrkSht.Cells(Wrow, 1).value
                ' CheckAfm's result decides the row, and the value is then written back to the
                ' cell.
                isOk = CheckAfm(XlsAfm, True)
                WrkSht.Cells(Wrow, 1).value = XlsAfm
            End If
            If isOk Then
                WEcode = WrkSht.Cells(Wrow, 3).value
                isOk = IsDate(WEcode)
                If Not isOk Then
                    MsgBox("Λανθασμένη ημερομηνία.", MsgBoxStyle.Information, "ΠΡΟΣΟΧΗ")
                End If
            End If
            ' The first row fixes Etos and Mhnas; every later date must fall in that same year and
            ' month, so a sheet that spans two months is refused.
            If Etos = 0 And Mhnas = 0 Then
                WDateStr = WrkSht.Cells(Wrow, 3).value
                Etos = Year(CDate(WDateStr))
                Mhnas = Month(CDate(WDateStr))
            End If
            WDateStr = WrkSht.Cells(Wrow, 3).value
            If (Etos <> 0 And Etos <> Year(CDate(WDateStr))) Or (Mhnas <> 0 And Mhnas <> Month(CDate(WDateStr))) Then
                isOk = False
                MsgBox("Υπάρχουν κινήσεις περισσοτέρων του 1 μηνός.", MsgBoxStyle.Information, "ΠΡΟΣΟΧΗ")
            End If

            If isOk Then
                ' Excel stores a time as a fraction of a day, so adding it to the zero Date gives
                ' that time on 1 January of year 1; for example, 0.375 becomes 09:00. A value of a
                ' year or more moves past year 1 and fails the check.
                WTime = Nothing
                WTime = WTime.AddDays(WrkSht.Cells(Wrow, 4).value)
                isOk = (IsDate(WTime) And Year(WTime) = 1)
                If Not isOk Then
                    MsgBox("Λανθασμένη ώρα.", MsgBoxStyle.Information, "ΠΡΟΣΟΧΗ")
                End If
            End If
            If isOk Then
                WTime = Nothing
                WTime = WTime.AddDays(WrkSht.Cells(Wrow, 5).value)
                isOk = (IsDate(WTime) And Year(WTime) = 1)
                If Not isOk Then
                    MsgBox("Λανθασμένη ώρα.", MsgBoxStyle.Information, "ΠΡΟΣΟΧΗ")
                End If
            End If
            ' Columns 6 and 7 hold the second pair of times and are checked only when filled.
            If Trim(WrkSht.Cells(Wrow, 6).value) <> "" And isOk Then
                WTime = Nothing
                WTime = WTime.AddDays(WrkSht.Cells(Wrow, 6).value)
                isOk = (IsDate(WTime) And Year(WTime) = 1)
                If Not isOk Then
                    MsgBox("Λανθασμένη ώρα.", MsgBoxStyle.Information, "ΠΡΟΣΟΧΗ")
                End If
            End If
            If Trim(WrkSht.Cells(Wrow, 7).value) <> "" And isOk Then
                WTime = Nothing
                WTime = WTime.AddDays(WrkSht.Cells(Wrow, 7).value)
                isOk = (IsDate(WTime) And Year(WTime) = 1)
                If Not isOk Then
                    MsgBox("Λανθασμένη ώρα.", MsgBoxStyle.Information, "ΠΡΟΣΟΧΗ")
                End If
            End If
            CheckXlsFile = isOk
            If Not CheckXlsFile Then
                Exit Do
            End If
            ' The loop reads the next row's date; an empty date ends it, so a gap in column 3
            ' stops reading even if later rows hold data.
            Wrow += 1
            WDateStr = WrkSht.Cells(Wrow, 3).value
        Loop While WDateStr <> ""
        ' Closing without saving discards the values written back into column 1.
        WrkBook.Close(False)
        Objxls.Application.Quit()
        GoTo EXITP
' Any runtime error, such as a date CDate cannot read, ends up here; it is reported and the Excel
' instance opened above is closed.
ERR1:
        MsgBox(Err.Description, MsgBoxStyle.Critical)
        CheckXlsFile = False
        If WrkBook IsNot Nothing Then WrkBook.Close(False)
        If Objxls IsNot Nothing Then Objxls.Application.Quit()
EXITP:
        WrkSht = Nothing
        Objxls = Nothing
        On Error GoTo 0
    End Function
    ''' <summary>
    ''' Reads the same rows again. Consecutive rows with the same column-1 value, or a blank one,
    ''' form one employee, whose month CalcErg processes once the value changes and once more after
    ''' the last row.
    ''' </summary>
    Private Sub ImportXlsFile()
        On Error GoTo ERR1

        Dim Objxls As Microsoft.Office.Interop.Excel.Application
        Dim WrkBook As Microsoft.Office.Interop.Excel.Workbook
        Dim WrkSht As Microsoft.Office.Interop.Excel.Worksheet
        Dim Wrow As Integer
        Dim XlsAfm As String
        Dim WDateStr As String
        Dim WTime As Date

        Objxls = New Microsoft.Office.Interop.Excel.Application
        WrkBook = Objxls.Workbooks.Open(XlsFile.Text)
        WrkSht = Objxls.Worksheets(1)
        Wrow = 2
        Wafm = ""
        ' The per-employee arrays start clean; each later employee is cleared again after its
        ' predecessor is written.
        InitVars()
        Do
            XlsAfm = Trim(WrkSht.Cells(Wrow, 1).value)
            ' A change to a new non-blank identifier closes the previous employee: CalcErg writes
            ' its month, then InitVars clears the arrays for the next.
            If Wafm <> XlsAfm And Wafm <> "" And XlsAfm <> "" Then
                CalcErg()
                InitVars()
            End If
            ' PreLoad must run before the employee's rows are stored, because it fills Wores with
            ' the schedule and sets the DatPos that the writes below rely on.
            If XlsAfm <> Wafm And XlsAfm <> "" Then
                Wafm = XlsAfm
                ' If no active employee is found, the import stops here; employees already
                ' processed stay written.
                If Not PreLoad() Then
                    WrkBook.Close(False)
                    Objxls.Application.Quit()
                    GoTo EXITP
                End If
            End If
            WDateStr = WrkSht.Cells(Wrow, 3).value
            ' Marks the date's day as present in the file; CalcErg later uses these flags to drop
            ' scheduled days that the file does not list.
            Mid(Wread, DateAndTime.Day(WDateStr), 1) = "1"
            WTime = Nothing
            WTime = WTime.AddDays(WrkSht.Cells(Wrow, 4).value)
            ' The row's times overwrite the scheduled times in the grid slot for that date; for
            ' example, with DatPos 2, day 5 goes to slot 6.
            Wores(DateAndTime.Day(WDateStr) + DatPos - 1, 0) = Format(WTime, "HH:mm")
            WTime = Nothing
            WTime = WTime.AddDays(WrkSht.Cells(Wrow, 5).value)
            Wores(DateAndTime.Day(WDateStr) + DatPos - 1, 1) = Format(WTime, "HH:mm")
            If Trim(WrkSht.Cells(Wrow, 6).value) <> "" Then
                WTime = Nothing
                WTime = WTime.AddDays(WrkSht.Cells(Wrow, 6).value)
                Wores(DateAndTime.Day(WDateStr) + DatPos - 1, 2) = Format(WTime, "HH:mm")
            End If
            If Trim(WrkSht.Cells(Wrow, 7).value) <> "" Then
                WTime = Nothing
                WTime = WTime.AddDays(WrkSht.Cells(Wrow, 7).value)
                Wores(DateAndTime.Day(WDateStr) + DatPos - 1, 3) = Format(WTime, "HH:mm")
            End If
            Wrow += 1
            WDateStr = WrkSht.Cells(Wrow, 3).value
        Loop While WDateStr <> ""
        ' The last employee has no following identifier change, so it is closed here.
        CalcErg()
        WrkBook.Close()
        Objxls.Application.Quit()
        MsgBox("Η μεταφορά ολοκληρώθηκε.", MsgBoxStyle.Information, "Εισαγωγή κινήσεων")
        GoTo EXITP
ERR1:
        MsgBox(Err.Description, MsgBoxStyle.Critical)
        If WrkBook IsNot Nothing Then WrkBook.Close(False)
        If Objxls IsNot Nothing Then Objxls.Application.Quit()
EXITP:
        WrkSht = Nothing
        Objxls = Nothing
        On Error GoTo 0
    End Sub
    Private Sub InitVars()
        ' Resets the per-employee state: the four 31-character day strings to all "0", the 42 grid
        ' slots of times and scheduled hours, and the 60 entries that EnhmKinYper later fills.
        Wread = New String("0", 31)
        Whmer = New String("0", 31)
        Wadia = New String("0", 31)
        Wasth = New String("0", 31)
        I = 0
        Do
            Wores(I, 0) = ""
            Wores(I, 1) = ""
            Wores(I, 2) = ""
            Wores(I, 3) = ""
            Whours(I) = 0
            I += 1
        Loop While I <= 41
        I = 0
        Do
            Wday(I) = 0
            Wtypes(I) = 0
            Wyapo(I) = ""
            Wyeos(I) = ""
            Woapo(I) = ""
            Woeos(I) = ""
            Wrepo(I) = ""
            I += 1
        Loop While I <= 59
    End Sub

    ''' <summary>
    ''' Finds the employee active in Etos/Mhnas, loads its record into Kin, then lays its weekly
    ''' schedule Kin.Iores (row 0 = Monday through 6 = Sunday) onto the grid. It returns False after
    ''' a message when no active record exists.
    ''' </summary>
    Private Function PreLoad() As Boolean
        Dim Whficcal As Single
        Dim WhficcalCount As Byte
        Dim Wdatex(1) As Date
        PreLoad = True
        Whficcal = 0
        WhficcalCount = 0
        ' These counters are reset per employee, since PreLoad only adds to them.
        WorkDays(0) = 0 : WorkDays(1) = 0 : Xdays(1) = 0
        Kin.Ccode = Trim(Ccode.Text)
        Kin.Ecode = ""
        Kin.Ketos = Etos
        Kin.Kmonth = Mhnas
        Kin.Kapod = 0
        ' Matches the first nine characters of the stored identifier within the current company;
        ' single quotes in Wafm are doubled for the SQL literal.
        Rslt.Open("Select * From Ergaz Where Ccode='" & Kin.Ccode & "' And Left(Eafm,9)='" & Replace(Wafm, "'", "''") & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
        If Rslt.RecordCount > 0 Then
            Rslt.MoveFirst()
            Do
                ' Each matching record may hold up to ten hire/leave pairs; the first pair that
                ' overlaps the month selects the record, and the search stops there.
                LoadMoreDates(Kin.Ccode, Rslt.Fields(1).value, Etos, Mhnas, Kin.Iproslipsi, Kin.Iapoxorisi, Kin.Iproidop, Kin.ImorePros)
                I = 0
                Do
                    If Kin.Iproslipsi(I) = "" Then Exit Do
                    ' Compares dates as text on their first six characters. For example, Etos 2023
                    ' and Mhnas 3 give the key "202303", so a pair counts when its start is at or
                    ' before that month and its end is at or after it or blank.
                    If (Strings.Left(Kin.Iproslipsi(I), 6) <= Kin.Ketos & IIf(Kin.Kmonth <= 9, "0" & Kin.Kmonth, CStr(Kin.Kmonth))) And ((Strings.Left(Kin.Iapoxorisi(I), 6) >= Kin.Ketos & IIf(Kin.Kmonth <= 9, "0" & Kin.Kmonth, CStr(Kin.Kmonth))) Or (Kin.Iapoxorisi(I) = "")) Then
                        Kin.Ecode = Rslt.Fields(1).value
                        GoTo FOUNDREC
                    End If
                    I += 1
                Loop While I <= 9
                Rslt.MoveNext()
            Loop Until Rslt.EOF
FOUNDREC:
        End If
        ' LoadKinErg receives Rslt while it is still open and positioned on the matched record,
        ' which is why it comes before Rslt.Close.
        If Kin.Ecode <> "" Then LoadKinErg(Kin, Rslt, True, False, False, False, False)
        Rslt.Close()
        If Kin.Ecode = "" Then
            MsgBox("Ο εργαζόμενος με το ΑΦΜ " & Wafm & " δεν υπάρχει ή δεν εργάζεται.", MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
            PreLoad = False
            Exit Function
        End If

        ' Dates are built as day/month/year strings, so every CDate of this kind depends on a
        ' culture that reads dates in that order.
        Wdate(0) = CDate("1/" & Mhnas & "/" & Etos)
        DatPos = 0
        ' DatPos is the weekday of day 1 (Monday = 1) minus one. For example, a month starting on
        ' a Wednesday gives DatPos 2, and slots 0 and 1 then take the previous Monday's and
        ' Tuesday's schedule.
        If Weekday(Wdate(0), FirstDayOfWeek.Monday) <> 1 Then
            DatPos = Weekday(Wdate(0), FirstDayOfWeek.Monday) - 1
            Wdate(0) = DateTime.FromOADate(Wdate(0).ToOADate - DatPos - 1)
            For I = 1 To DatPos
                Wdate(0) = DateTime.FromOADate(Wdate(0).ToOADate() + 1)
                ' And binds tighter than Or, so a weekday counts as scheduled when either its
                ' first pair or its second pair of times is complete.
                If Trim(Kin.Iores(Weekday(Wdate(0), FirstDayOfWeek.Monday) - 1, 0)) <> "" And Trim(Kin.Iores(Weekday(Wdate(0), FirstDayOfWeek.Monday) - 1, 1)) <> "" Or Trim(Kin.Iores(Weekday(Wdate(0), FirstDayOfWeek.Monday) - 1, 2)) <> "" And Trim(Kin.Iores(Weekday(Wdate(0), FirstDayOfWeek.Monday) - 1, 3)) <> "" Then
                    Wores(I - 1, 0) = Kin.Iores(Weekday(Wdate(0), FirstDayOfWeek.Monday) - 1, 0)
                    Wores(I - 1, 1) = Kin.Iores(Weekday(Wdate(0), FirstDayOfWeek.Monday) - 1, 1)
                    Wores(I - 1, 2) = Kin.Iores(Weekday(Wdate(0), FirstDayOfWeek.Monday) - 1, 2)
                    Wores(I - 1, 3) = Kin.Iores(Weekday(Wdate(0), FirstDayOfWeek.Monday) - 1, 3)
                End If
            Next
        End If
        ' Walks the days of the month. A scheduled day gets its times in the grid and a Whmer
        ' flag; when it lies outside the active range, it is also flagged in Wadia and, if it has
        ' times, counted in Xdays(1).
        For I = 1 To GetMaxMonthDay(Etos, Mhnas)
            Wdate(0) = CDate(I & "/" & Mhnas & "/" & Etos)
            If Trim(Kin.Iores(Weekday(Wdate(0), FirstDayOfWeek.Monday) - 1, 0)) <> "" And Trim(Kin.Iores(Weekday(Wdate(0), FirstDayOfWeek.Monday) - 1, 1)) <> "" Or Trim(Kin.Iores(Weekday(Wdate(0), FirstDayOfWeek.Monday) - 1, 2)) <> "" And Trim(Kin.Iores(Weekday(Wdate(0), FirstDayOfWeek.Monday) - 1, 3)) <> "" Then
                ' Only the first non-empty hire/leave pair is tested; a missing hire date defaults
                ' to the first of the month and a missing leave date to its last day.
                For K = 0 To 9
                    If Trim(Kin.Iproslipsi(K)) & Trim(Kin.Iapoxorisi(K)) <> "" Then
                        Wdatex(0) = CDate("01/" & Mhnas & "/" & Etos)
                        Wdatex(1) = CDate(GetMaxMonthDay(Val(Etos), Val(Mhnas)) & "/" & Mhnas & "/" & Etos)
                        If Trim(Kin.Iproslipsi(K)) <> "" Then Wdatex(0) = CDate(Mid(Kin.Iproslipsi(K), 7, 2) & "/" & Mid(Kin.Iproslipsi(K), 5, 2) & "/" & Mid(Kin.Iproslipsi(K), 1, 4))
                        If Trim(Kin.Iapoxorisi(K)) <> "" Then Wdatex(1) = CDate(Mid(Kin.Iapoxorisi(K), 7, 2) & "/" & Mid(Kin.Iapoxorisi(K), 5, 2) & "/" & Mid(Kin.Iapoxorisi(K), 1, 4))
                        Wores(I + DatPos - 1, 0) = Kin.Iores(Weekday(Wdate(0), FirstDayOfWeek.Monday) - 1, 0)
                        Wores(I + DatPos - 1, 1) = Kin.Iores(Weekday(Wdate(0), FirstDayOfWeek.Monday) - 1, 1)
                        Wores(I + DatPos - 1, 2) = Kin.Iores(Weekday(Wdate(0), FirstDayOfWeek.Monday) - 1, 2)
                        Wores(I + DatPos - 1, 3) = Kin.Iores(Weekday(Wdate(0), FirstDayOfWeek.Monday) - 1, 3)
                        If Wdate(0) >= Wdatex(0) And Wdate(0) <= Wdatex(1) Then
                            Mid(Whmer, I, 1) = "1"
                        Else
                            Mid(Whmer, I, 1) = "1"
                            Mid(Wadia, I, 1) = "1"
                            If Trim(Wores(I + DatPos - 1, 0)) & Trim(Wores(I + DatPos - 1, 1)) & Trim(Wores(I + DatPos - 1, 2)) & Trim(Wores(I + DatPos - 1, 3)) <> "" Then
                                Xdays(1) += 1
                            End If
                        End If
                        Exit For
                    End If
                Next
            End If
            ' WorkDays counts every date of the month, scheduled or not.
            If (Weekday(Wdate(0), FirstDayOfWeek.Monday) >= 1 And Weekday(Wdate(0), FirstDayOfWeek.Monday) <= 5) Then WorkDays(0) += 1
            If (Weekday(Wdate(0), FirstDayOfWeek.Monday) >= 1 And Weekday(Wdate(0), FirstDayOfWeek.Monday) <= 6) Then WorkDays(1) += 1
        Next
        ' Wdate(0) becomes the last day of the month, whose weekday decides how many trailing
        ' slots complete that week.
        If Mhnas < 12 Then Wdate(0) = DateTime.FromOADate(CDate("1/" & Mhnas + 1 & "/" & Etos).ToOADate() - 1) Else Wdate(0) = DateTime.FromOADate(CDate("1/1/" & Etos + 1).ToOADate() - 1)
        For I = GetMaxMonthDay(Etos, Mhnas) + DatPos + 1 To GetMaxMonthDay(Etos, Mhnas) + DatPos + 7 - Weekday(Wdate(0), FirstDayOfWeek.Monday)
            Wdate(0) = DateTime.FromOADate(Wdate(0).ToOADate() + 1)
            If Trim(Kin.Iores(Weekday(Wdate(0), FirstDayOfWeek.Monday) - 1, 0)) <> "" And Trim(Kin.Iores(Weekday(Wdate(0), FirstDayOfWeek.Monday) - 1, 1)) <> "" Or Trim(Kin.Iores(Weekday(Wdate(0), FirstDayOfWeek.Monday) - 1, 2)) <> "" And Trim(Kin.Iores(Weekday(Wdate(0), FirstDayOfWeek.Monday) - 1, 3)) <> "" Then
                Wores(I - 1, 0) = Kin.Iores(Weekday(Wdate(0), FirstDayOfWeek.Monday) - 1, 0)
                Wores(I - 1, 1) = Kin.Iores(Weekday(Wdate(0), FirstDayOfWeek.Monday) - 1, 1)
                Wores(I - 1, 2) = Kin.Iores(Weekday(Wdate(0), FirstDayOfWeek.Monday) - 1, 2)
                Wores(I - 1, 3) = Kin.Iores(Weekday(Wdate(0), FirstDayOfWeek.Monday) - 1, 3)
            End If
        Next
        W45 = Kin.I45
        WlstWeekHours(0) = Kin.XlstWeekHours(0)
        WlstWeekHours(1) = Kin.XlstWeekHours(1)
        ' Whours receives scheduled hours for all 42 slots, including those outside the month,
        ' taken from the weekday schedule.
        Wdate(0) = DateTime.FromOADate(CDate("1/" & Mhnas & "/" & Etos).ToOADate() - DatPos - 1)
        I = 0
        Do
            Wdate(0) = DateTime.FromOADate(Wdate(0).ToOADate() + 1)
            Wo1(0) = 0 : Wo1(1) = 0 : Wm1(0) = 0 : Wm1(1) = 0
            Wo2(0) = 0 : Wo2(1) = 0 : Wm2(0) = 0 : Wm2(1) = 0
            If Trim(Kin.Iores(Weekday(Wdate(0), FirstDayOfWeek.Monday) - 1, 0)) <> "" And Trim(Kin.Iores(Weekday(Wdate(0), FirstDayOfWeek.Monday) - 1, 1)) <> "" Then
                Wo1(0) = Val(Mid(Kin.Iores(Weekday(Wdate(0), FirstDayOfWeek.Monday) - 1, 0), 1, 2))
                Wm1(0) = Val(Mid(Kin.Iores(Weekday(Wdate(0), FirstDayOfWeek.Monday) - 1, 0), 4, 2))
                Wo2(0) = Val(Mid(Kin.Iores(Weekday(Wdate(0), FirstDayOfWeek.Monday) - 1, 1), 1, 2))
                Wm2(0) = Val(Mid(Kin.Iores(Weekday(Wdate(0), FirstDayOfWeek.Monday) - 1, 1), 4, 2))
                ' An end hour earlier than the start hour means the shift crosses midnight, so 24
                ' is added; for example, 22:00 to 06:00 gives 8 hours.
                If Wo1(0) > Wo2(0) Then Wo2(0) = Wo2(0) + 24
                ' With W45 zero the length is exact (09:00 to 17:30 gives 8.5); otherwise the
                ' whole hours are kept and one is added, so 8.5 becomes 9 and 8 also becomes 9.
                If W45 = 0 Then
                    Whours(I) += Wo2(0) - Wo1(0) + ((Wm2(0) - Wm1(0)) / 60)
                Else
                    Whours(I) += (Int(Wo2(0) - Wo1(0) + ((Wm2(0) - Wm1(0)) / 60)) + 1)
                End If
            End If
            If Trim(Kin.Iores(Weekday(Wdate(0), FirstDayOfWeek.Monday) - 1, 2)) <> "" And Trim(Kin.Iores(Weekday(Wdate(0), FirstDayOfWeek.Monday) - 1, 3)) <> "" Then
                Wo1(0) = Val(Mid(Kin.Iores(Weekday(Wdate(0), FirstDayOfWeek.Monday) - 1, 2), 1, 2))
                Wm1(0) = Val(Mid(Kin.Iores(Weekday(Wdate(0), FirstDayOfWeek.Monday) - 1, 2), 4, 2))
                Wo2(0) = Val(Mid(Kin.Iores(Weekday(Wdate(0), FirstDayOfWeek.Monday) - 1, 3), 1, 2))
                Wm2(0) = Val(Mid(Kin.Iores(Weekday(Wdate(0), FirstDayOfWeek.Monday) - 1, 3), 4, 2))
                If Wo1(0) > Wo2(0) Then Wo2(0) = Wo2(0) + 24
                If W45 = 0 Then
                    Whours(I) += Wo2(0) - Wo1(0) + ((Wm2(0) - Wm1(0)) / 60)
                Else
                    Whours(I) += (Int(Wo2(0) - Wo1(0) + ((Wm2(0) - Wm1(0)) / 60)) + 1)
                End If
            End If
            ' The first grid week (slots 0 to 6) supplies the average; for example, five 8-hour
            ' days give 40 / 5 = 8.
            If I <= 6 Then
                If Whours(I) <> 0 Then
                    Whficcal += Whours(I)
                    WhficcalCount += 1
                End If
            End If
            I += 1
        Loop While I <= 41
        ' Wmo is set here only when it is still zero; CalcErg has its own fallback for the case
        ' where it stays zero.
        If WhficcalCount <> 0 And Wmo = 0 Then Wmo = Math.Round(Whficcal / WhficcalCount, 6)
    End Function
    ''' <summary>
    ''' Returns True when the date lies inside the range of any non-empty hire/leave pair, with each
    ''' range clamped to the current month. Grid dates outside the month therefore never count. A
    ''' blank hire date leaves the lower bound at the month start while WdateX(2) still holds the
    ''' minimum Date.
    ''' </summary>
    Private Function EnergDay(ByRef Wdate As Date) As Boolean
        Dim WdateX(3) As Date
        Dim K As Byte
        EnergDay = False
        K = 0
        Do
            If Trim(Kin.Iproslipsi(K)) & Trim(Kin.Iapoxorisi(K)) <> "" Then
                WdateX(0) = CDate("01/" & Mhnas & "/" & Etos)
                WdateX(1) = CDate(GetMaxMonthDay(Etos, Mhnas) & "/" & Mhnas & "/" & Etos)
                WdateX(3) = CDate(GetMaxMonthDay(Etos, Mhnas) & "/" & Mhnas & "/" & Etos)
                If Trim(Kin.Iproslipsi(K)) <> "" Then WdateX(2) = CDate(Mid(Kin.Iproslipsi(K), 7, 2) & "/" & Mid(Kin.Iproslipsi(K), 5, 2) & "/" & Mid(Kin.Iproslipsi(K), 1, 4))
                If Trim(Kin.Iapoxorisi(K)) <> "" Then WdateX(3) = CDate(Mid(Kin.Iapoxorisi(K), 7, 2) & "/" & Mid(Kin.Iapoxorisi(K), 5, 2) & "/" & Mid(Kin.Iapoxorisi(K), 1, 4))
                If WdateX(0) < WdateX(2) Then WdateX(0) = WdateX(2)
                If WdateX(1) > WdateX(3) Then WdateX(1) = WdateX(3)
                If Wdate >= WdateX(0) And Wdate <= WdateX(1) Then
                    Return True
                End If
            End If
            K += 1
        Loop While K <= 9
    End Function
    Private Sub CalcErg()
        ' The file wins over the schedule: a day listed in the file becomes a working day, and a
        ' scheduled day missing from the file loses its Whmer flag and its times.
        For I = 1 To GetMaxMonthDay(Etos, Mhnas)
            If Mid(Wread, I, 1) = "1" Then
                If Mid(Whmer, I, 1) = "0" Then Mid(Whmer, I, 1) = "1"
            Else
                If Mid(Whmer, I, 1) = "1" Then
                    Mid(Whmer, I, 1) = "0"
                    Wores(I + DatPos - 1, 0) = ""
                    Wores(I + DatPos - 1, 1) = ""
                    Wores(I + DatPos - 1, 2) = ""
                    Wores(I + DatPos - 1, 3) = ""
                End If
            End If
        Next
        LstWeekDiff = 0
        Zdays = 0
        Zweek(0) = 0
        Zweek(1) = 0
        Zyper(0) = 0
        Zyper(1) = 0
        ZyperErg = 0
        Zepipl = 0
        Zapus = 0
        ' CalcAllHours must run after this reconciliation, because it reads the reconciled Wores.
        CalcAllHours()
        Xdays(0) = 0
        Xores(0) = 0
        Xores(1) = 0
        Xplhres = 0
        Xfull = 0
        Xpenth = 0
        Xweek = 0
        ' The walk starts one day before slot 0, so the first increment lands on the slot's own
        ' date.
        Wdate(0) = DateTime.FromOADate(CDate("01/" & Trim(Mhnas) & "/" & Etos).ToOADate() - DatPos - 1)
        ' Xweek first counts the worked, active days of the month, then has Xdays(1) added to it.
        For I = 0 To 41
            Wdate(0) = DateTime.FromOADate(Wdate(0).ToOADate() + 1)
            If Month(Wdate(0)) = Mhnas Then
                If Mid(Whmer, I - DatPos + 1, 1) = "1" And EnergDay(Wdate(0)) Then Xweek += 1
            End If
        Next
        Xweek += Xdays(1)
        Xfull = 1
        ' In February a total of 23 or more gives 6. Otherwise, counts that are not a multiple of
        ' 5, or are 20 or more, round up to whole weeks: 22 days give 22 / 5 + 0.51 = 4.91, so 5;
        ' 20 gives 4.51, so 5; 15 gives exactly 3.
        If Val(Mhnas) = 2 And (Xweek + Xdays(1)) >= 23 Then
            Xweek = 6
        Else
            If Xweek Mod 5 <> 0 Or Xweek >= 20 Then
                Xweek = Math.Round(Xweek / 5 + 0.51, 0)
            Else
                Xweek = Math.Round(Xweek / 5, 0)
            End If
        End If
        If Xweek < 5 Then Xfull = 0
        ' PenthErg selects the rules used below: an 8-hour full day, a 9-hour daily threshold and
        ' a weekly norm capped at 5 days.
        PenthErg = Xweek <= 5 Or Kin.IypalOrom = 2
        ' This fallback applies when Wmo is still zero. An Ihours of up to 8 is used as is, more
        ' than 8 gives Ihours - 7.5 (10 gives 2.5), and without PenthErg the value is 6.666667.
        If Wmo = 0 Then
            If PenthErg Then
                Select Case Kin.Ihours
                    Case 0 To 8
                        Wmo = Kin.Ihours
                    Case Else
                        Wmo = Kin.Ihours - 8 + 0.5
                End Select
            Else
                Wmo = 6.666667
            End If
        End If
        Wdate(0) = DateTime.FromOADate(CDate("01/" & Trim(Mhnas) & "/" & Etos).ToOADate() - DatPos - 1)
        I = 0
        ' Xores(1) caps each day at Wmo: with Wmo 8, a 10-hour day adds 10 to Xores(0) and 8 to
        ' Xores(1). Days flagged in Wadia add their hours but do not count in Xdays(0).
        Do
            Wdate(0) = DateTime.FromOADate(Wdate(0).ToOADate() + 1)
            If Month(Wdate(0)) = Mhnas Then
                If Mid(Whmer, I - DatPos + 1, 1) = "1" And EnergDay(Wdate(0)) Then
                    If Mid(Wadia, I - DatPos + 1, 1) = "0" Then Xdays(0) += 1
                    Xores(0) += Xhours(I, 0)
                    If Xhours(I, 0) > Wmo Then Xores(1) += Wmo Else Xores(1) += Xhours(I, 0)
                End If
            End If
            I += 1
        Loop While I <= 41
        ' The Else belongs to the inner If. Xplhres becomes 1 when the capped hours fall short of
        ' the full-day norm by less than one hour per day. For example, 20 days under PenthErg
        ' give a norm of 160, so 150 hours (short by 10) gives 1 and 140 (short by 20) gives 0.
        ' With Xdays(0) zero, Xplhres keeps its reset value 0.
        If Xdays(0) Then If Xdays(0) * IIf(PenthErg, 8, 6.6666667) - Xores(1) >= Xdays(0) Then Xplhres = 0 Else Xplhres = 1
        If (Xfull = 1 Or Xweek >= 3) And Xplhres = 1 And Kin.IypalOrom <> 2 Then Xpenth = 1
        CalcYper()
        ' The smaller of the two totals is netted out of the larger; Zepipl 3 and Zapus 5 leave
        ' Zapus 2 and Zepipl 0.
        If Zepipl > Zapus Then
            Zepipl -= Zapus : Zapus = 0
        Else
            Zapus -= Zepipl : Zepipl = 0
        End If
        LoadKin()
    End Sub
    ''' <summary>
    ''' Walks the grid one Monday-start week at a time (I = 1, 8, ..., 36 covers slots I-1 to I+5),
    ''' splitting daily and weekly excess and adding up shortfalls into Zapus and extra hours into
    ''' Zepipl. Wdate(0) starts on the day before slot 0 and advances one day per slot in the daily
    ''' loop, so after that loop it holds the week's Sunday.
    ''' </summary>
    Private Sub CalcYper()
        Dim EnhmYper(1) As Single
        Dim EnhmYperErg(1) As Single
        Dim EnhmYperLepta(1) As Byte
        Wdate(0) = DateTime.FromOADate(CDate("01/" & Trim(Mhnas) & "/" & Etos).ToOADate() - DatPos - 1)
        For I = 1 To 42 Step 7
            ' Zdays counts the days of the week with any worked hours; the weekly norm is Zdays ×
            ' Wmo, with Zdays capped at 5 under PenthErg.
            Zdays = IIf(Xhours(I - 1, 0) <> 0, 1, 0) + IIf(Xhours(I, 0) <> 0, 1, 0) + IIf(Xhours(I + 1, 0) <> 0, 1, 0) + IIf(Xhours(I + 2, 0) <> 0, 1, 0) + IIf(Xhours(I + 3, 0) <> 0, 1, 0) + IIf(Xhours(I + 4, 0) <> 0, 1, 0) + IIf(Xhours(I + 5, 0) <> 0, 1, 0)
            ' When the first week begins in the previous month, the hours carried in
            ' WlstWeekHours(0) (stored multiplied by 10000, as at the end of this method) stand in
            ' for the out-of-month days, and only active days' hours are added. Any shortfall
            ' against the norm goes to LstWeekDiff.
            If I = 1 And Weekday(DateTime.FromOADate(Wdate(0).ToOADate() + DatPos + 1), FirstDayOfWeek.Monday) <> 1 And WlstWeekHours(0) <> 0 And Kin.IypalOrom <> 2 Then
                Zweek(0) = WlstWeekHours(0) / 10000
                For J = I To I + 6
                    If EnergDay(DateTime.FromOADate(Wdate(0).ToOADate() + J - I + 1)) Then Zweek(0) += Xhours(J - 1, 0)
                Next
                If Zweek(0) < IIf(PenthErg And Zdays > 5, 5, Zdays) * Wmo Then LstWeekDiff = IIf(PenthErg And Zdays > 5, 5, Zdays) * Wmo - Zweek(0)
            Else
                Zweek(0) = Xhours(I - 1, 0) + Xhours(I, 0) + Xhours(I + 1, 0) + Xhours(I + 2, 0) + Xhours(I + 3, 0) + Xhours(I + 4, 0) + Xhours(I + 5, 0)
            End If
            Zweek(1) = Zweek(0)
            For J = I To I + 6
                Wdate(0) = DateTime.FromOADate(Wdate(0).ToOADate() + 1)
                ' Daily hours above 9 (PenthErg) or 8 are split: up to 2 hours go to column 4 and
                ' Zyper(0), and the rest to column 5 and Zyper(1). For example, 12 hours under
                ' PenthErg give 2 and 1. The totals grow only on active days.
                If Xhours(J - 1, 0) > IIf(PenthErg, 9, 8) Then
                    If Xhours(J - 1, 0) - IIf(PenthErg, 9, 8) <= 2 Then
                        If EnergDay(Wdate(0)) Then
                            Zyper(0) = Zyper(0) + Xhours(J - 1, 0) - IIf(PenthErg, 9, 8)
                        End If
                        EnhmYper(0) = Xhours(J - 1, 0) - IIf(PenthErg, 9, 8)
                        Xhours(J - 1, 4) = Xhours(J - 1, 0) - IIf(PenthErg, 9, 8)
                        EnhmYper(1) = 0
                        Xhours(J - 1, 5) = 0
                    Else
                        If EnergDay(Wdate(0)) Then
                            Zyper(0) += 2
                            EnhmYper(0) = 2
                        End If
                        Xhours(J - 1, 4) = 2
                        If EnergDay(Wdate(0)) Then Zyper(1) = Zyper(1) + Xhours(J - 1, 0) - IIf(PenthErg, 9, 8) - 2
                        EnhmYper(1) = Xhours(J - 1, 0) - IIf(PenthErg, 9, 8) - 2
                        Xhours(J - 1, 5) = Xhours(J - 1, 0) - IIf(PenthErg, 9, 8) - 2
                    End If
                    ' Each active day with excess gets its own entry through EnhmKinYper, which
                    ' reads J to find that day's times.
                    If EnergDay(Wdate(0)) And Xhours(J - 1, 4) + Xhours(J - 1, 5) <> 0 Then EnhmKinYper(EnhmYper, EnhmYperErg)
                    ' The daily excess is taken out of the weekly total so the 40-hour test below
                    ' does not count it twice.
                    Zweek(1) -= Xhours(J - 1, 0) - IIf(PenthErg, 9, 8)
                End If
            Next
            ' Zyper was reset in CalcErg, so at I = 1 it holds only the first week's daily excess.
            If I = 1 Then LstWeekDiff = LstWeekDiff + Zyper(0) + Zyper(1)
            ' For full-time, full-hours employees, a week with more worked days than scheduled
            ' days moves the hours of unscheduled worked days into Zepipl, one day at a time,
            ' until the two counts match.
            If Xplhres = 1 And Xfull = 1 And Kin.IypalOrom <> 2 Then
                EnhmYperLepta(0) = 0 : EnhmYperLepta(1) = 0
                For J = I To I + 6
                    If Whours(J - 1) <> 0 Then EnhmYperLepta(0) += 1
                    If Xhours(J - 1, 0) <> 0 Then EnhmYperLepta(1) += 1
                Next
                If EnhmYperLepta(0) < EnhmYperLepta(1) Then
                    For J = I To I + 6
                        If Whours(J - 1) = 0 And Xhours(J - 1, 0) <> 0 Then
                            Zepipl += Xhours(J - 1, 0)
                            Zweek(1) -= Xhours(J - 1, 0)
                            Zdays -= 1
                            Xdays(0) -= 1
                            EnhmYperLepta(1) -= 1
                            If EnhmYperLepta(0) = EnhmYperLepta(1) Then Exit For
                        End If
                    Next
                End If
            End If
            ' Weekly hours above 40, capped at 5 (PenthErg) or 8, go to ZyperErg and are then
            ' spread over the week's days from Sunday backwards. Each day takes at most 1 hour of
            ' what it worked beyond its schedule and daily excess, less Wmo when that margin
            ' reaches Wmo.
            If Zweek(1) > 40 Then
                ZyperErg += IIf(PenthErg, IIf(Zweek(1) - 40 > 5, 5, Zweek(1) - 40), IIf(Zweek(1) - 40 > 8, 8, Zweek(1) - 40))
                EnhmYperErg(0) = IIf(PenthErg, IIf(Zweek(1) - 40 > 5, 5, Zweek(1) - 40), IIf(Zweek(1) - 40 > 8, 8, Zweek(1) - 40))
                Wdate(1) = Wdate(0)
                For J = I + 6 To I Step -1
                    If (Whours(J - 1) <> 0 Or Mid(Whmer, J, 1) = "1" And EnergDay(Wdate(1))) And Whours(J - 1) < Xhours(J - 1, 0) - Xhours(J - 1, 4) - Xhours(J - 1, 5) Then
                        EnhmYperErg(1) = Xhours(J - 1, 0) - Whours(J - 1) - Xhours(J - 1, 4) - Xhours(J - 1, 5)
                        If EnhmYperErg(1) < 0 Then EnhmYperErg(1) = 0
                        If Math.Round(EnhmYperErg(1), 6) >= Math.Round(Wmo, 6) Then EnhmYperErg(1) -= Wmo
                        If EnhmYperErg(1) > 1 Then EnhmYperErg(1) = 1
                        If EnhmYperErg(0) >= EnhmYperErg(1) Then
                            EnhmYperErg(0) -= EnhmYperErg(1)
                        Else
                            EnhmYperErg(1) = EnhmYperErg(0)
                            EnhmYperErg(0) = 0
                        End If
                        If EnhmYperErg(1) Then EnhmKinYper(EnhmYper, EnhmYperErg)
                        If EnhmYperErg(0) = 0 Then Exit For
                    End If
                    Wdate(1) = DateTime.FromOADate(Wdate(1).ToOADate() - 1)
                Next
                ' Any part that no day could absorb moves from ZyperErg to Zepipl.
                If EnhmYperErg(0) > 0 Then
                    ZyperErg -= EnhmYperErg(0)
                    Zepipl += EnhmYperErg(0)
                End If
                ' After its excess is placed, the week counts as exactly 40 for the shortfall
                ' tests below.
                Zweek(1) = 40
            End If
            Zweek(2) = Zweek(1)
            ' A week below its norm adds the gap to Zapus; in the first week LstWeekDiff is
            ' subtracted so the carried-over part is not charged again.
            If Zweek(1) < IIf(PenthErg And Zdays > 5, 5, Zdays) * Wmo And Kin.IypalOrom <> 2 Then
                Zapus = Zapus + IIf(PenthErg And Zdays > 5, 5, Zdays) * Wmo - Zweek(1)
                If I = 1 Then Zapus -= LstWeekDiff
                If I >= 22 Then Zweek(2) = Zweek(2) + IIf(PenthErg And Zdays > 5, 5, Zdays) * Wmo - Zweek(1)
            End If
            ' Without both Xplhres and Xfull, hours above Zdays × Wmo count toward Zepipl; the
            ' first week is reduced by LstWeekDiff and floored at 0.
            If (Xplhres = 0 Or Xfull = 0) And Kin.IypalOrom <> 2 Then
                If Zweek(1) > Zdays * Wmo Then
                    Zepipl = Zepipl + Zweek(1) - Zdays * Wmo
                    If I = 1 Then
                        Zepipl -= LstWeekDiff
                        If Zepipl < 0 Then Zepipl = 0
                    End If
                    If I >= 22 Then Zweek(2) -= Zweek(1) - Zdays * Wmo
                End If
            End If
            ' From the fourth grid week on, when an active day is found from that week's Sunday
            ' onward, WlstWeekHours(1) records the week's norm scaled by 10000. This happens when
            ' the day total reaches 25 (IypalOrom 1) or 27 (other values); otherwise it is set to
            ' 0.
            If I >= 22 And Kin.IypalOrom <> 2 And (EnergDay(Wdate(0)) Or EnergDay(DateTime.FromOADate(Wdate(0).ToOADate() + 1)) Or EnergDay(DateTime.FromOADate(Wdate(0).ToOADate() + 2)) Or EnergDay(DateTime.FromOADate(Wdate(0).ToOADate() + 3)) Or EnergDay(DateTime.FromOADate(Wdate(0).ToOADate() + 4)) Or EnergDay(DateTime.FromOADate(Wdate(0).ToOADate() + 5)) Or EnergDay(DateTime.FromOADate(Wdate(0).ToOADate() + 6))) Then
                For J = I To I + 6
                    If Not EnergDay(Wdate(0)) And Mid(Whmer, J, 1) = "1" Then Zdays -= 1
                Next
                If (Kin.IypalOrom = 1 And Xdays(0) + Xdays(1) >= 25) Or (Kin.IypalOrom <> 1 And Xdays(0) + Xdays(1) >= 27) Then
                    WlstWeekHours(1) = (IIf(PenthErg And Zdays > 5, 5, Zdays) * Wmo) * 10000.0
                Else
                    WlstWeekHours(1) = 0
                End If
            End If
        Next
        ' Zapus can go negative after the first-week subtraction, so it is floored here.
        If Zapus < 0 Then Zapus = 0
    End Sub
    ''' <summary>
    ''' Turns a day's excess into time intervals ending at the shift end times and stores them in
    ''' the first free entry of the 60-entry Wday list, where free means Wday = 0. The two end times
    ''' come from slot J - 1, so J must point at the day being processed. Amounts arrive in hours
    ''' and are converted to minutes in place.
    ''' </summary>
    Private Sub EnhmKinYper(ByRef EnhmYper() As Single, ByRef EnhmYperErg() As Single)
        Dim EnhmOra(1) As String
        Dim H, M, L1, L2 As Byte
        Dim K As Byte
        WopenWin = True
        K = 0
        Do While K < 59 AndAlso Wday(K) <> 0
            K += 1
        Loop
        EnhmOra(0) = Wores(J - 1, 1)
        EnhmOra(1) = Wores(J - 1, 3)

        ' The part beyond two hours is cut from the second shift's end when there is one,
        ' otherwise from the first's, so the two-hour part placed next sits immediately before it.
        If EnhmYper(1) <> 0 Then
            EnhmYper(1) = Math.Round(EnhmYper(1) * 60, 0)
            If Trim(EnhmOra(1)) <> "" Then
                L1 = 1 : L2 = 1
                CalcHM1(EnhmYper, EnhmYperErg, EnhmOra, H, M, L1, L2)
                EnhmOra(1) = New String("0", 2 - Len(CStr(H))) & H & ":" & New String("0", 2 - Len(CStr(M))) & M
            End If
            If Trim(EnhmOra(0)) <> "" And EnhmYper(1) <> 0 Then
                L1 = 0 : L2 = 1
                CalcHM1(EnhmYper, EnhmYperErg, EnhmOra, H, M, L1, L2)
                EnhmOra(0) = New String("0", 2 - Len(CStr(H))) & H & ":" & New String("0", 2 - Len(CStr(M))) & M
            End If
        End If

        ' Entries carry type 3; Wyapo to Wyeos hold the daily interval, and Woapo to Woeos the
        ' weekly one.
        Wtypes(K) = 3
        If Math.Round(EnhmYper(0) * 60, 0) > 0 Then
            ' The daily interval belongs to Wdate(0), the day CalcYper's forward loop has reached.
            Wday(K) = DateAndTime.Day(Wdate(0))
            EnhmYper(0) = Math.Round(EnhmYper(0) * 60, 0)
            If Trim(EnhmOra(1)) <> "" Then
                Wyeos(K) = EnhmOra(1)
                L1 = 1 : L2 = 0
                CalcHM1(EnhmYper, EnhmYperErg, EnhmOra, H, M, L1, L2)
                Wyapo(K) = New String("0", 2 - Len(CStr(H))) & H & ":" & New String("0", 2 - Len(CStr(M))) & M
                If Wores(J - 1, 3) = Wyapo(K) Then
                    EnhmOra(1) = ""
                Else
                    EnhmOra(1) = Wyapo(K)
                End If
            End If
            If Trim(EnhmOra(0)) <> "" And EnhmYper(0) <> 0 Then
                Wyeos(K) = EnhmOra(0)
                L1 = 0 : L2 = 0
                CalcHM1(EnhmYper, EnhmYperErg, EnhmOra, H, M, L1, L2)
                Wyapo(K) = New String("0", 2 - Len(CStr(H))) & H & ":" & New String("0", 2 - Len(CStr(M))) & M
                EnhmOra(0) = Wyapo(K)
            End If
        End If
        ' The weekly part uses Wdate(1), the day CalcYper's backward walk reached. When the day
        ' also has daily excess, CalcHM2 first moves the end time back past it so the two
        ' intervals do not overlap.
        If Math.Round(EnhmYperErg(1) * 60, 0) > 0 Then
            Wday(K) = DateAndTime.Day(Wdate(1))
            EnhmYperErg(1) = Math.Round(EnhmYperErg(1) * 60, 0)
            If Trim(EnhmOra(1)) <> "" Then
                If Xhours(J - 1, 4) + Xhours(J - 1, 5) <> 0 Then CalcHM2(EnhmOra, H, M, L1)
                Woeos(K) = EnhmOra(1)
                L1 = 1 : L2 = 0
                CalcHM1(EnhmYper, EnhmYperErg, EnhmOra, H, M, L1, L2)
                Woapo(K) = New String("0", 2 - Len(CStr(H))) & H & ":" & New String("0", 2 - Len(CStr(M))) & M
                If Wores(J - 1, 3) = Woapo(K) Then
                    EnhmOra(1) = ""
                Else
                    EnhmOra(1) = Woapo(K)
                End If
            End If
            If Trim(EnhmOra(0)) <> "" And EnhmYperErg(1) <> 0 Then
                If Xhours(J - 1, 4) <> 0 Then CalcHM2(EnhmOra, H, M, L1)
                Woeos(K) = EnhmOra(0)
                L1 = 0 : L2 = 0
                CalcHM1(EnhmYper, EnhmYperErg, EnhmOra, H, M, L1, L2)
                Woapo(K) = New String("0", 2 - Len(CStr(H))) & H & ":" & New String("0", 2 - Len(CStr(M))) & M
                EnhmOra(0) = Woapo(K)
            End If
        End If
        K += 1
    End Sub
    ''' <summary>
    ''' Subtracts the pending minutes from the time in EnhmOra(L1) and returns the result in H and
    ''' M. Hour 00 is read as 24, so an end at midnight counts back from 1440: "00:30" minus 90
    ''' minutes gives 1380, which is 23:00. The amount used, EnhmYper(L2) if nonzero and otherwise
    ''' EnhmYperErg(1), is zeroed so it is applied only once.
    ''' </summary>
    Private Sub CalcHM1(ByRef EnhmYper() As Single, ByRef EnhmYperErg() As Single, ByRef EnhmOra() As String, ByRef H As Byte, ByRef M As Byte, ByRef L1 As Byte, ByRef L2 As Byte)
        Smin = IIf(Val(Mid(EnhmOra(L1), 1, 2)) = 0, 24, Val(Mid(EnhmOra(L1), 1, 2))) * 60 + Val(Mid(EnhmOra(L1), 4, 2))
        If EnhmYper(L2) Then
            Smin -= EnhmYper(L2) : EnhmYper(L2) = 0
        Else
            Smin -= EnhmYperErg(1) : EnhmYperErg(1) = 0
        End If
        ' A result before midnight wraps back by one day's 1440 minutes.
        If Smin < 0 Then Smin = 1440 + Smin
        H = Int(Smin / 60)
        M = Smin Mod 60
    End Sub
    ''' <summary>
    ''' Moves EnhmOra(L1) back by the day's Xhours columns 4 and 5 converted to minutes, and writes
    ''' it back as "HH:mm"; for example, 19:00 less 2.5 hours becomes 16:30. Each part is
    ''' zero-padded to two digits, so 7 becomes "07".
    ''' </summary>
    Private Sub CalcHM2(ByRef EnhmOra() As String, ByRef H As Byte, ByRef M As Byte, ByRef L1 As Byte)
        Smin = IIf(Val(Mid(EnhmOra(L1), 1, 2)) = 0, 24, Val(Mid(EnhmOra(L1), 1, 2))) * 60 + Val(Mid(EnhmOra(L1), 4, 2))
        Smin -= Math.Round((Xhours(J - 1, 4) + Xhours(J - 1, 5)) * 60, 0)
        If Smin < 0 Then Smin = 1440 + Smin
        H = Int(Smin / 60)
        M = Smin Mod 60
        EnhmOra(L1) = New String("0", 2 - Len(CStr(H))) & H & ":" & New String("0", 2 - Len(CStr(M))) & M
    End Sub
    ''' <summary>
    ''' Rebuilds Xhours and Shours from Wores for all 42 slots. Shift lengths are measured the same
    ''' way PreLoad measures Whours, and the hours of active days are split into night and
    ''' Sunday/holiday parts.
    ''' </summary>
    Private Function CalcAllHours()
        Dim WSunday, WSundayX As Boolean
        Shours(0) = 0
        Shours(1) = 0
        Shours(2) = 0
        For I = 0 To 41
            Xhours(I, 0) = 0
            Xhours(I, 1) = 0
            Xhours(I, 2) = 0
            Xhours(I, 3) = 0
            Xhours(I, 4) = 0
            Xhours(I, 5) = 0
        Next
        Wdate(0) = DateTime.FromOADate(CDate("01/" & Trim(Mhnas) & "/" & Etos).ToOADate() - DatPos - 1)
        I = 0
        Do
            Wdate(0) = DateTime.FromOADate(Wdate(0).ToOADate() + 1)
            Wo1(0) = 0 : Wo1(1) = 0 : Wm1(0) = 0 : Wm1(1) = 0
            Wo2(0) = 0 : Wo2(1) = 0 : Wm2(0) = 0 : Wm2(1) = 0
            If Trim(Wores(I, 0)) <> "" And Trim(Wores(I, 1)) <> "" Then
                Wo1(0) = Val(Mid(Wores(I, 0), 1, 2))
                Wm1(0) = Val(Mid(Wores(I, 0), 4, 2))
                Wo2(0) = Val(Mid(Wores(I, 1), 1, 2))
                Wm2(0) = Val(Mid(Wores(I, 1), 4, 2))
                If Wo1(0) > Wo2(0) Then Wo2(0) += 24
                If W45 = 0 Then
                    Xhours(I, 0) = Wo2(0) - Wo1(0) + ((Wm2(0) - Wm1(0)) / 60)
                Else
                    Xhours(I, 0) = (Int(Wo2(0) - Wo1(0) + ((Wm2(0) - Wm1(0)) / 60)) + 1)
                End If
            End If
            If Trim(Wores(I, 2)) <> "" And Trim(Wores(I, 3)) <> "" Then
                Wo1(1) = Val(Mid(Wores(I, 2), 1, 2))
                Wm1(1) = Val(Mid(Wores(I, 2), 4, 2))
                Wo2(1) = Val(Mid(Wores(I, 3), 1, 2))
                Wm2(1) = Val(Mid(Wores(I, 3), 4, 2))
                If Wo1(1) > Wo2(1) Then Wo2(1) += 24
                If W45 = 0 Then
                    Xhours(I, 0) = Xhours(I, 0) + (Wo2(1) - Wo1(1) + ((Wm2(1) - Wm1(1)) / 60))
                Else
                    Xhours(I, 0) = Xhours(I, 0) + (Int(Wo2(1) - Wo1(1) + ((Wm2(1) - Wm1(1)) / 60)) + 1)
                End If
            End If
            If EnergDay(Wdate(0)) Then
                For J = 0 To 1
                    ' A day counts as a Sunday when it is one or, for IwrkArg 1, when its "ddMM"
                    ' matches the first four characters of one of the 20 GlComp.Cargies entries.
                    ' WSundayX applies the same test to the next day, for the part of a shift
                    ' after midnight.
                    WSunday = Weekday(Wdate(0), FirstDayOfWeek.Sunday) = 1
                    WSundayX = Weekday(DateTime.FromOADate(Wdate(0).ToOADate() + 1), FirstDayOfWeek.Sunday) = 1
                    If Not WSunday And Kin.IwrkArg = 1 Then
                        For K = 0 To 19
                            If Format(Wdate(0), "ddMM") = Mid(GlComp.Cargies(K), 1, 4) Then
                                WSunday = True
                                Exit For
                            End If
                        Next
                    End If
                    If Not WSundayX And Kin.IwrkArg = 1 Then
                        For K = 0 To 19
                            If Format(DateTime.FromOADate(Wdate(0).ToOADate() + 1), "ddMM") = Mid(GlComp.Cargies(K), 1, 4) Then WSundayX = True
                        Next
                    End If
                    If WSunday Then Xhours(I, 2) += Wo2(J) - Wo1(J) + ((Wm2(J) - Wm1(J)) / 60)
                    ' Night hours run from 22:00 to 06:00. The part before midnight goes to the
                    ' start day's column (1 for an ordinary day, 3 for a Sunday or holiday) and
                    ' the part after midnight to the next day's column. For example, 21:00 to
                    ' 02:00 (end hour 26) adds 2 hours for 22 to 24 and 2 more for 24 to 26.
                    If Wo2(J) >= 22 Then
                        If Not WSunday Then K = 1 Else K = 3
                        If Wo2(J) < 24 Then
                            If Wo1(J) >= 22 Then
                                Xhours(I, K) += (Wo2(J) - Wo1(J)) - (Wm1(J) / 60)
                            Else
                                Xhours(I, K) += Wo2(J) - 22
                            End If
                            Xhours(I, K) += Wm2(J) / 60
                        Else
                            If Wo1(J) >= 22 Then Xhours(I, K) += (24 - Wo1(J)) - (Wm1(J) / 60) Else Xhours(I, K) += 2
                            If Not WSundayX Then K = 1 Else K = 3
                            If Wo2(J) = 24 Then Xhours(I, K) += Wm2(J) / 60
                        End If
                    End If
                    If Wo2(J) > 24 Then
                        If Not WSundayX Then K = 1 Else K = 3
                        If Wo2(J) < 30 Then Xhours(I, K) += (Wo2(J) - 24) + (Wm2(J) / 60) Else Xhours(I, K) += 6
                    End If
                    ' Hours before 06:00 at the start of a shift are night hours of the start day.
                    If Wo1(J) < 6 Then
                        If Not WSunday Then K = 1 Else K = 3
                        If Wo2(J) >= 6 Then Xhours(I, K) += 6 - Wo1(J) Else Xhours(I, K) += (Wo2(J) - Wo1(J)) + (Wm2(J) / 60)
                        Xhours(I, K) -= Wm1(J) / 60
                    End If
                Next
                ' Column 2 has both night columns taken out and is floored at 0.
                Xhours(I, 2) = Xhours(I, 2) - Xhours(I, 1) - Xhours(I, 3)
                If Xhours(I, 2) < 0 Then Xhours(I, 2) = 0
            End If
            Shours(0) += Xhours(I, 1)
            Shours(1) += Xhours(I, 2)
            Shours(2) += Xhours(I, 3)
            I += 1
        Loop While I <= 41
    End Function
    ''' <summary>
    ''' Merges and compacts the 60 entries, copies them into Kin, and converts Xdays, Xweek and the
    ''' CalcYper totals into Kin's day and hour fields before CalcKin stores them.
    ''' </summary>
    Private Sub LoadKin()
        ' A later entry for the same day has its Woapo and Woeos copied into the earlier entry and
        ' is then cleared; only the first match per entry is merged.
        For I = 0 To 58
            For J = I + 1 To 59
                If Wday(I) = Wday(J) And Wday(I) <> 0 Then
                    Woapo(I) = Woapo(J)
                    Woeos(I) = Woeos(J)
                    Wday(J) = 0
                    Woapo(J) = ""
                    Woeos(J) = ""
                    Wtypes(J) = 0
                    Exit For
                End If
            Next
        Next
        ' Moves later used entries into empty ones, so the used entries are contiguous from index
        ' 0 in their original order.
        For I = 0 To 58
            If Wday(I) = 0 Then
                For J = I + 1 To 59
                    If Wday(J) Then
                        Wday(I) = Wday(J)
                        Woapo(I) = Woapo(J)
                        Woeos(I) = Woeos(J)
                        Wyapo(I) = Wyapo(J)
                        Wyeos(I) = Wyeos(J)
                        Wtypes(I) = Wtypes(J)
                        Wday(J) = 0
                        Wtypes(J) = 0
                        Wyapo(J) = ""
                        Wyeos(J) = ""
                        Woapo(J) = ""
                        Woeos(J) = ""
                        Wrepo(J) = ""
                        Exit For
                    End If
                Next
            End If
        Next
        For I = 0 To 59
            Kin.Yday(I) = Wday(I)
            Kin.Ytypes(I) = Wtypes(I)
            Kin.Yapo(I) = Wyapo(I)
            Kin.Yeos(I) = Wyeos(I)
            Kin.Oapo(I) = Woapo(I)
            Kin.Oeos(I) = Woeos(I)
            Kin.Repo(I) = Wrepo(I)
        Next
        ' Days are stored multiplied by 1000 in Khmeres. For IypalOrom 1, each missing weekday
        ' costs 1.2 out of 25: 20 worked of 22 weekdays give (25 - 2.4) × 1000 = 22600, so Kdays
        ' is 23. Other values give 1.2 per worked day.
        If Xfull = 1 And Xplhres = 1 And Kin.IypalOrom <> 2 Then
            If Kin.IypalOrom = 1 Then
                If Xdays(0) < WorkDays(0) Then
                    Kin.Khmeres = (25 - ((WorkDays(0) - Xdays(0)) * 1.2)) * 1000
                Else
                    Kin.Khmeres = 25000
                End If
            Else
                Kin.Khmeres = Xdays(0) * 1200
            End If
            Kin.Kdays = RoundNum(Kin.Khmeres / 1000, 0)
        End If
        ' In the partial-week case, days are weighted by 1.2 when Xweek is 3 or more, and counted
        ' as they are otherwise.
        If Xfull = 0 And Xplhres = 1 And Kin.IypalOrom <> 2 Then
            If Val(Xweek) >= 3 Then
                Kin.Kdays = Math.Round(Xdays(0) * 1.2, 0)
                Kin.Khmeres = Xdays(0) * 1200
            Else
                Kin.Kdays = Xdays(0)
                Kin.Khmeres = Xdays(0) * 1000
            End If
        End If
        If Xplhres = 0 Or Kin.IypalOrom = 2 Then
            Kin.Kdays = Xdays(0)
            Kin.Khmeres = Xdays(0) * 1000
        End If

        ' Hours are scaled by 1000 in Khour and by 100 in Khours. For IypalOrom 2, Khour is the
        ' worked hours with all excess removed.
        If Kin.IypalOrom = 2 Then Kin.Khour = (Xores(0) - ZyperErg - Zyper(0) - Zyper(1)) * 1000
        ' Day totals are capped at 25 for IypalOrom 1 and at 27 for other values.
        If Kin.IypalOrom = 1 Then
            If Kin.Khmeres > 25000 Then Kin.Khmeres = 25000
            If Kin.Kdays > 25 Then Kin.Kdays = 25
        Else
            If Kin.Khmeres > 27000 Then Kin.Khmeres = 27000
            If Kin.Kdays > 27 Then Kin.Kdays = 27
        End If
        ' CalcKin reads Ifull and Iplhres, so they are set here from this month's results.
        Kin.IcalcType = 2
        Kin.Ifull = Xfull
        Kin.Iplhres = Xplhres
        If Xfull = 1 And Xplhres = 1 Then Kin.Ihours = 8
        If Xweek < 5 Then Kin.Iweek = Xweek
        Kin.Khours(0) = ZyperErg * 100
        Kin.Khours(1) = Zepipl * 100
        Kin.Khours(2) = Zyper(0) * 100
        Kin.Khours(4) = Zyper(1) * 100
        Kin.Khours(5) = Shours(0) * 100
        Kin.Khours(6) = Shours(1) * 100
        Kin.Khours(7) = Shours(2) * 100
        ' For every value other than 2, Khour carries the Zapus shortfall instead of the worked
        ' hours.
        If Kin.IypalOrom <> 2 Then Kin.Khour = Zapus * 1000
        CalcKin()
    End Sub
    ''' <summary>
    ''' Rescales amounts for full employees, runs CalcMis, copies the day strings and day-ordered
    ''' times into Kin, then replaces the employee's month in the database.
    ''' </summary>
    Private Sub CalcKin()
        Dim KinYephix As Single
        ' For full employees, amounts are rescaled to a fixed base: the factor is 6667 / IergHours
        ' for IypalOrom 0 or 6 and 166667 / IergHours for 1, so IergHours 5000 gives 1.3334. Other
        ' IypalOrom values leave the factor at 0, and nothing is rescaled.
        If Kin.Iplhres = 1 And Kin.Ifull = 1 And Kin.IergHours <> 0 Then
            LoadKinErgApod(Kin)
            LoadKinSymb(Kin, False, False, True, False)
            Select Case Kin.IypalOrom
                Case 0, 6
                    KinYephix = 6667 / Kin.IergHours
                    Kin.IergHours = 6667
                Case 1
                    KinYephix = 166667 / Kin.IergHours
                    Kin.IergHours = 166667
            End Select
            If KinYephix <> 0 Then
                For I = 0 To 28
                    Kin.Ksepidomata(I) = RoundNum(Kin.Ksepidomata(I) * KinYephix, 0)
                Next
                Kin.IergApod = RoundNum(Kin.IergApod * KinYephix, 0)
            End If
        End If
        CalcMis(Kin, 1, False, True, False)
        ' Xasth is stored as all "0", whatever Wasth holds.
        Kin.Xhmer = Whmer : Kin.Xadia = Wadia : Kin.Xasth = New String("0", 31)
        ' Wmo is stored multiplied by 1000000.
        Kin.Xmo = Wmo * 1000000
        ' Converts from grid slots back to day order: Kin.Xores(0) is day 1, taken from slot
        ' DatPos.
        For I = 0 To 30
            Kin.Xores(I, 0) = Wores(I + DatPos, 0)
            Kin.Xores(I, 1) = Wores(I + DatPos, 1)
            Kin.Xores(I, 2) = Wores(I + DatPos, 2)
            Kin.Xores(I, 3) = Wores(I + DatPos, 3)
        Next
        ' The employee's existing rows for the month are deleted from the five tables before the
        ' inserts below, so the import replaces rather than adds; three of the deletes are limited
        ' by Kapod, Iapod or AapodType being 0.
        MisCon.Execute("Delete From Kins Where Ccode='" & Kin.Ccode & "' And Ecode='" & Kin.Ecode & "' And Ketos=" & Kin.Ketos & " And Kmonth=" & Kin.Kmonth & " And Kapod=0", , ADODB.CommandTypeEnum.adCmdText)
        MisCon.Execute("Delete From KinsYper Where Ccode='" & Kin.Ccode & "' And Ecode='" & Kin.Ecode & "' And Yetos=" & Kin.Ketos & " And Ymonth=" & Kin.Kmonth, , ADODB.CommandTypeEnum.adCmdText)
        MisCon.Execute("Delete From KinsIst Where Ccode='" & Kin.Ccode & "' And Ecode='" & Kin.Ecode & "' And Ietos=" & Kin.Ketos & " And Imonth=" & Kin.Kmonth & " And Iapod=0", , ADODB.CommandTypeEnum.adCmdText)
        MisCon.Execute("Delete From KinsApd Where Ccode='" & Kin.Ccode & "' And Ecode='" & Kin.Ecode & "' And Aetos=" & Kin.Ketos & " And Amonth=" & Kin.Kmonth & " And AapodType=0", , ADODB.CommandTypeEnum.adCmdText)
        MisCon.Execute("Delete From KinsHmer Where Ccode='" & Kin.Ccode & "' And Ecode='" & Kin.Ecode & "' And Xetos=" & Kin.Ketos & " And Xmonth=" & Kin.Kmonth, , ADODB.CommandTypeEnum.adCmdText)
        ' The inserts run in this order after the deletes, all from the same filled Kin.
        InsertBasics(Kin)
        UpdateKins(Kin)
        UpdateKinsIst(Kin)
        UpdateKinsApd(Kin)
        UpdateKinsHmer(Kin)
        UpdateKinsYper(Kin)
    End Sub
End Class
