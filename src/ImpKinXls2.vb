' Imports overtime rows from the first worksheet of an Excel workbook into payroll movement
' records for one company and one month. Find (or F3) picks the file and UpdBut asks for
' confirmation. UpdBut then runs CheckXlsFile, which validates every row and sets Etos and Mhnas,
' and only then runs ImportXlsFile, which depends on that year and month. ImportXlsFile fills the
' shared Lbprog day arrays for one employee at a time and calls CalcOne whenever the tax id
' changes. CalcOne finds the employee active in that month, and CalcErg with CalcNyxtArg converts
' the intervals into hour totals, deletes that month's existing records and writes new ones.
Imports Microsoft.Office.Interop

Public Class ImpKinXls2
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Recordset shared by CalcOne, which opens and closes it once per employee and hands it to
    ''' LoadKinErg while it is open.
    ''' </summary>
    Dim Rslt As New ADODB.Recordset
    Dim KeyPr As Short
    ''' <summary>
    ''' Initialized once in Load and then reused for every employee in the file, with CalcOne
    ''' overwriting its key fields each time.
    ''' </summary>
    Dim Kin As Lbprog.Kinrec
    ''' <summary>
    ''' Year and month of the file, taken from the first data row by CheckXlsFile and written into
    ''' each Kin by CalcOne.
    ''' </summary>
    Dim Etos As Short
    Dim FldCnt As Short
    Dim Mhnas, I As Byte

    Private Sub ExitBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ExitBut.Click
        Rslt = Nothing
        Me.Dispose()
    End Sub

    Private Sub ImpKinXls2_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        ' The high word of KeyData holds the modifier bits, so a zero result means F3 was pressed
        ' without Shift, Ctrl or Alt.
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        If KeyCode = System.Windows.Forms.Keys.F3 And Shift = 0 Then eventArgs.Handled = True : Find_Click(Find, New System.EventArgs())
    End Sub

    Private Sub ImpKinXls2_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        If KeyAscii = System.Windows.Forms.Keys.Escape Then ExitBut_Click(ExitBut, New System.EventArgs())
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then eventArgs.Handled = True
    End Sub

    Private Sub ImpKinXls2_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Load
        ' Centers the form inside the main window's client size held in Lbmodule.
        Me.Left = (Lbmodule.MainClWid - Me.Width) / 2
        Me.Top = (Lbmodule.MainClHei - Me.Height) / 2

        KeyPr = 0
        FixColors((Me))
        CountCtrls((Me), FldCnt)
        ' The company code defaults to Lbmodule.Scomp before LoadFrmComp fills the company fields
        ' from it.
        Ccode.Text = Lbmodule.Scomp
        LoadFrmComp((Me), Ccode.Text, Cepon.Text)

        Kin.Initialize()
    End Sub

    Private Sub Find_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Find.Click
        On Error GoTo Err_Find
        With ComDlgOpen
            .FileName = ""
            .Filter = "Αρχείο Excell|*.xls"
            .FilterIndex = 1
            If .ShowDialog = System.Windows.Forms.DialogResult.Cancel Then
                MsgBox("Η ενέργεια ακυρώθηκε.", MsgBoxStyle.OkOnly, "Πρόβλημα Αρχείου")
                GoTo Find_End
            Else
                ' A path longer than 50 characters is rejected through ErrMess, and XlsFile keeps
                ' its previous text.
                If Len(.FileName) > 50 Then
                    Call ErrMess(15, "", "", 0)
                Else
                    XlsFile.Text = .FileName
                End If
            End If
        End With

        GoTo Find_End
' Any error raised while the dialog is open is shown, and control then falls through to the common
' exit.
Err_Find:
        MsgBox(Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
Find_End:
        On Error GoTo 0
    End Sub

    Private Sub UpdBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles UpdBut.Click
        If Trim(XlsFile.Text) = "" Then
            Call ErrMess(10, "", "", 0)
        Else
            ' Answering No leaves both the workbook and the database untouched.
            If MsgBox("Το πρόγραμμα θα ενημερώσει τις υπερωρίες των κινήσεων μισθοδοσίας από το περιεχόμενο του αρχείου. Αν υπάρχουν στον μήνα κινήσεις των εργαζομένων που περιλαμβάνονται στα αρχείο,αυτές θα διαγραφούν.", MsgBoxStyle.Information Or MsgBoxStyle.YesNo, "ΠΡΟΣΟΧΗ") = MsgBoxResult.No Then Exit Sub

            ' The check must pass first because it also sets Etos and Mhnas, which the import
            ' relies on.
            If CheckXlsFile() = False Then Exit Sub
            ImportXlsFile()
        End If
    End Sub

    Private Function CheckXlsFile() As Boolean
        On Error GoTo C_XlsFile
        Dim W_Ok As Boolean
        Dim Wdate As Date
        Dim XlsObjc As Excel.Application
        Dim XlsBook As Excel.Workbook
        Dim XlsSheet As Excel.Worksheet
        Dim IRow As Integer
        Dim CTmp As String

        ' Starts optimistic and becomes False on the first bad row; Etos and Mhnas are cleared so
        ' that the first row defines the month.
        CheckXlsFile = True
        Etos = 0
        Mhnas = 0
        XlsObjc = CreateObject("Excel.Application")
        XlsBook = XlsObjc.Workbooks.Open(XlsFile.Text)
        XlsSheet = XlsObjc.Worksheets(1)

        ' Row 1 is a header. Columns are: 1 tax id, 3 date, 4 overtime cause, 5 and 6 first
        ' interval, and 7 and 8 optional second interval.
        IRow = 2
        W_Ok = True
        Do
            ' A blank tax id skips the tax-id check, because such a row continues the previous
            ' employee during import.
            If Trim(XlsSheet.Cells(IRow, 1).value) <> "" Then
                W_Ok = CheckAfm(XlsSheet.Cells(IRow, 1).value, True)
            End If

            If W_Ok = True Then
                CTmp = XlsSheet.Cells(IRow, 3).value
                W_Ok = IsDate(CDate(CTmp))
                If W_Ok = False Then MsgBox("Λανθασμένη ημερομηνία.", MsgBoxStyle.Information, "ΠΡΟΣΟΧΗ")
            End If
            ' The first row fixes the month, so a row dated in March gives Mhnas 3 together with
            ' that row's year.
            If Etos = 0 And Mhnas = 0 Then
                CTmp = XlsSheet.Cells(IRow, 3).value
                Etos = DateAndTime.Year(CDate(CTmp))
                Mhnas = DateAndTime.Month(CDate(CTmp))
            End If
            CTmp = XlsSheet.Cells(IRow, 3).value
            ' Any row in another month or year fails the whole file.
            If (Etos <> 0 And Etos <> DateAndTime.Year(CDate(CTmp))) Or (Mhnas <> 0 And Mhnas <> DateAndTime.Month(CDate(CTmp))) Then
                W_Ok = False
                MsgBox("Υπάρχουν κινήσεις περισσοτέρων του 1 μηνός.", MsgBoxStyle.Information, "ΠΡΟΣΟΧΗ")
            End If

            If W_Ok = True Then
                ' The cause must be numeric and between 1 and 8 inclusive.
                W_Ok = IsNumeric((XlsSheet.Cells(IRow, 4).value)) And Val((XlsSheet.Cells(IRow, 4).value)) >= 1 And Val((XlsSheet.Cells(IRow, 4).value)) <= 8
                If W_Ok = False Then MsgBox("Λανθασμένη αιτία υπερωρίας.", MsgBoxStyle.Information, "ΠΡΟΣΟΧΗ")
            End If

            If W_Ok = True Then
                ' Excel stores a time as a fraction of a day, so adding it to 1/1/0001 turns 0.75
                ' into 18:00. A value of one day or more leaves year 1, and the row fails.
                Wdate = #1/1/0001#
                Wdate = Wdate.AddDays(XlsSheet.Cells(IRow, 5).value)
                W_Ok = IsDate(Wdate) And DateAndTime.Year(Wdate) = 1
                If W_Ok = False Then MsgBox("Λανθασμένη ώρα.", MsgBoxStyle.Information, "ΠΡΟΣΟΧΗ")
            End If
            If W_Ok = True Then
                Wdate = #1/1/0001#
                Wdate = Wdate.AddDays(XlsSheet.Cells(IRow, 6).value)
                W_Ok = IsDate(Wdate) And DateAndTime.Year(Wdate) = 1
                If W_Ok = False Then MsgBox("Λανθασμένη ώρα.", MsgBoxStyle.Information, "ΠΡΟΣΟΧΗ")
            End If
            ' The second interval is checked only when its cell is not blank.
            If Trim(XlsSheet.Cells(IRow, 7).value) <> "" And W_Ok = True Then
                Wdate = #1/1/0001#
                Wdate = Wdate.AddDays(XlsSheet.Cells(IRow, 7).value)
                W_Ok = IsDate(Wdate) And DateAndTime.Year(Wdate) = 1
                If W_Ok = False Then MsgBox("Λανθασμένη ώρα.", MsgBoxStyle.Information, "ΠΡΟΣΟΧΗ")
            End If
            If Trim(XlsSheet.Cells(IRow, 8).value) <> "" And W_Ok = True Then
                Wdate = #1/1/0001#
                Wdate = Wdate.AddDays(XlsSheet.Cells(IRow, 8).value)
                W_Ok = IsDate(Wdate) And DateAndTime.Year(Wdate) = 1
                If W_Ok = False Then MsgBox("Λανθασμένη ώρα.", MsgBoxStyle.Information, "ΠΡΟΣΟΧΗ")
            End If

            If W_Ok = False Then
                CheckXlsFile = False
                Exit Do
            End If

            IRow = IRow + 1
            ' Reading stops at the first row whose date cell is empty.
            CTmp = XlsSheet.Cells(IRow, 3).value
        Loop Until CTmp = ""

        ' The workbook is closed without saving and Excel is shut down.
        XlsBook.Close(False)
        XlsObjc.Application.Quit()

        GoTo C_XlsFile_End
' Resume Next continues after the failing statement, so the remaining checks and the close still
' run while the result stays False.
C_XlsFile: MsgBox(Err.Description, MsgBoxStyle.Critical) : W_Ok = False : CheckXlsFile = False : Resume Next
C_XlsFile_End:
        XlsSheet = Nothing
        XlsObjc = Nothing
        On Error GoTo 0
    End Function

    Private Sub ImportXlsFile()
        Dim Wdate As Date
        Dim Wtime As Date
        Dim XlsObjc As Excel.Application
        Dim XlsBook As Excel.Workbook
        Dim XlsSheet As Excel.Worksheet
        Dim IRow As Integer
        Dim CTmp As String

        On Error GoTo IXls_Err
        XlsObjc = CreateObject("Excel.Application")
        XlsBook = XlsObjc.Workbooks.Open(XlsFile.Text)
        XlsSheet = XlsObjc.Worksheets(1)

        IRow = 2
        ' Clearing Wafm means the first row cannot trigger CalcOne for a previous employee.
        Lbprog.Wafm = ""
        InitVars()
        Do
            ' Αν άλλαξε ο χρήστης ή ο πίνακας των υπερωριών το μήνα
            CTmp = Trim(XlsSheet.Cells(IRow, 1).value)
            ' A non-blank tax id that differs from the current one flushes the accumulated
            ' employee and resets the arrays; blank-id rows add to the current employee.
            If Lbprog.Wafm <> CTmp And Lbprog.Wafm <> "" And CTmp <> "" Then
                CalcOne()
                InitVars()
            End If
            If CTmp <> "" Then Lbprog.Wafm = CTmp

            CTmp = XlsSheet.Cells(IRow, 3).value
            Wdate = CDate(CTmp)
            ' Whmer holds one flag per day of the month, so day 5 sets character 5 and uses array
            ' index 4 in the lines below.
            Mid(Lbprog.Whmer, DateAndTime.Day(CDate(CTmp)), 1) = "1"
            ' A second row for the same day overwrites the values already stored at that index.
            Lbprog.Wday(DateAndTime.Day(CDate(CTmp)) - 1) = DateAndTime.Day(CDate(CTmp))
            Lbprog.Wtypes(DateAndTime.Day(Wdate) - 1) = XlsSheet.Cells(IRow, 4).value

            If Trim(XlsSheet.Cells(IRow, 5).value) <> "" Then
                Wtime = #1/1/0001#
                Wtime = Wtime.AddDays(XlsSheet.Cells(IRow, 5).value)
                ' Stored as "HH:mm", for example "18:00" for 0.75, because CalcErg reads
                ' characters 1–2 as hours and 4–5 as minutes.
                Lbprog.Wyapo(DateAndTime.Day(Wdate) - 1) = Format(Wtime, "HH:mm")
            End If
            If Trim(XlsSheet.Cells(IRow, 6).value) <> "" Then
                Wtime = #1/1/0001#
                Wtime = Wtime.AddDays(XlsSheet.Cells(IRow, 6).value)
                Lbprog.Wyeos(DateAndTime.Day(Wdate) - 1) = Format(Wtime, "HH:mm")
            End If
            If Trim(XlsSheet.Cells(IRow, 7).value) <> "" Then
                Wtime = #1/1/0001#
                Wtime = Wtime.AddDays(XlsSheet.Cells(IRow, 7).value)
                Lbprog.Woapo(DateAndTime.Day(Wdate) - 1) = Format(Wtime, "HH:mm")
            End If
            If Trim(XlsSheet.Cells(IRow, 8).value) <> "" Then
                Wtime = #1/1/0001#
                Wtime = Wtime.AddDays(XlsSheet.Cells(IRow, 8).value)
                Lbprog.Woeos(DateAndTime.Day(Wdate) - 1) = Format(Wtime, "HH:mm")
            End If

            IRow = IRow + 1
            CTmp = XlsSheet.Cells(IRow, 3).value
        Loop Until CTmp = ""

        ' Flushes the last employee, since the loop only flushes when the tax id changes.
        CalcOne()
        XlsBook.Close(False)
        XlsObjc.Application.Quit()
        MsgBox("Η μεταφορά ολοκληρώθηκε.", MsgBoxStyle.Information, "Εισαγωγή κινήσεων")
        GoTo IXls_End

IXls_Err:
        MsgBox(Err.Description, MsgBoxStyle.Critical)
        ' Closes the workbook and Excel only if they were opened before the error.
        If Not XlsBook Is Nothing Then XlsBook.Close(False)
        If Not XlsObjc Is Nothing Then XlsObjc.Application.Quit()
IXls_End:
        XlsSheet = Nothing
        XlsObjc = Nothing
        On Error GoTo 0
    End Sub

    Private Sub InitVars()
        ' 31 zero flags, one per day; the loop clears 60 slots although the import only fills
        ' indexes 0 to 30.
        Lbprog.Whmer = StrDup(31, "0")
        For I = 0 To 59
            Lbprog.Wtypes(I) = 0
            Lbprog.Wday(I) = 0
            Lbprog.Wyapo(I) = ""
            Lbprog.Wyeos(I) = ""
            Lbprog.Woapo(I) = ""
            Lbprog.Woeos(I) = ""
        Next I
    End Sub

    ''' <summary>
    ''' Builds a text command on MisCon with two positional ? parameters bound as wide strings.
    ''' Callers put the year and month into the SQL text as numbers and pass the codes as
    ''' parameters.
    ''' </summary>
    Private Function NewCmd(ByVal Sql As String, ByVal P1 As String, ByVal P2 As String) As ADODB.Command
        Dim Cmd As New ADODB.Command
        Cmd.ActiveConnection = MisCon
        Cmd.CommandType = ADODB.CommandTypeEnum.adCmdText
        Cmd.CommandText = Sql
        Cmd.Parameters.Append(Cmd.CreateParameter("P1", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, Len(P1) + 1, P1))
        Cmd.Parameters.Append(Cmd.CreateParameter("P2", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, Len(P2) + 1, P2))
        Return Cmd
    End Function

    Private Sub CalcOne()
        Kin.Ccode = Trim(Ccode.Text)
        Kin.Ecode = ""
        Kin.Ketos = Etos : Kin.Kmonth = Mhnas : Kin.Kapod = 0
        ' Every employee record of the company whose first 9 characters of Eafm match the tax id
        ' is a candidate, so several codes can match.
        Rslt.Open(NewCmd("Select * From Ergaz Where Ccode=? And Left(Eafm,9)=?", Kin.Ccode, Lbprog.Wafm), , ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
        If Rslt.RecordCount > 0 Then
            Rslt.MoveFirst()
            Do
                ' Loads up to 10 hire and leave periods for this employee code and month.
                LoadMoreDates(Kin.Ccode, Rslt.Fields(1).Value, Etos, Mhnas, Kin.Iproslipsi, Kin.Iapoxorisi, Kin.Iproidop, Kin.ImorePros)
                For I = 0 To 9
                    If Kin.Iproslipsi(I) = "" Then Exit For
                    ' Compares "YYYYMM" strings, with month 3 padded to "03" so that text order
                    ' matches date order. A period counts as active when it starts on or before
                    ' the month and ends on or after it, or has no end.
                    If Microsoft.VisualBasic.Left(Kin.Iproslipsi(I), 6) <= CStr(Kin.Ketos) & IIf(Kin.Kmonth <= 9, "0" & Kin.Kmonth, Kin.Kmonth) And (Microsoft.VisualBasic.Left(Kin.Iapoxorisi(I), 6) >= CStr(Kin.Ketos) & IIf(Kin.Kmonth <= 9, "0" & Kin.Kmonth, Kin.Kmonth) Or Kin.Iapoxorisi(I) = "") Then
                        ' The first candidate with an active period supplies Ecode from field 1,
                        ' and the search stops.
                        Kin.Ecode = Rslt.Fields(1).Value
                        Exit Do
                    End If
                Next I
                Rslt.MoveNext()
                If Rslt.EOF = True Then Exit Do
            Loop
        End If
        ' With no active record, a message is shown and nothing is written for this tax id.
        If Kin.Ecode = "" Then
            MsgBox("Ο εργαζόμενος με το ΑΦΜ " & Lbprog.Wafm & " δεν υπάρχει ή δεν εργάζεται.", MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
        Else
            ' The order matters: existing data is loaded, CalcMis runs in mode 0, and only then
            ' are the file's hours added by CalcErg.
            LoadKinErg(Kin, Rslt, True, False, False, False, False)
            CalcMis(Kin, 0, False, True, False)
            CalcErg()
        End If
        ' Closing here lets the next employee reopen the same recordset.
        Rslt.Close()
    End Sub

    Private Sub CalcErg()
        Dim Wo1(1), Wm1(1), Wo2(1), Wm2(1) As Short
        Dim Day As Date
        Dim I As Byte

        On Error GoTo C_KinVH
        ' Builds "01/MM/YYYY" and subtracts one day, giving the previous month's last day, so the
        ' first AddDays(1) in the loop lands on day 1.
        Day = System.DateTime.FromOADate(CDate("01/" & StrDup(2 - Len(CStr(Kin.Kmonth)), "0") & Trim(Kin.Kmonth) & "/" & Kin.Ketos).ToOADate - 1)
        If Kin.IcalcType = 2 Then
            For I = 0 To 30
                ' Each flagged day adds 1000, so 12 flagged days add 12000 and Kdays is derived
                ' from the total divided by 1000.
                If Mid(Lbprog.Whmer, I + 1, 1) = "1" Then Kin.Khmeres += 1000
            Next I
            Kin.Kdays = Kin.Khmeres / 1000
        End If
        For I = 0 To 30
            Day = Day.AddDays(1)
            If Mid(Lbprog.Whmer, I + 1, 1) = "1" Then
                ' Index 0 holds the first interval (Wyapo and Wyeos) and index 1 the second (Woapo
                ' and Woeos); an interval left at zeros adds nothing in CalcNyxtArg.
                Wo1(0) = 0 : Wo1(1) = 0 : Wm1(0) = 0 : Wm1(1) = 0
                Wo2(0) = 0 : Wo2(1) = 0 : Wm2(0) = 0 : Wm2(1) = 0
                If Trim(Lbprog.Wyapo(I)) <> "" And Trim(Lbprog.Wyeos(I)) <> "" Then
                    Wo1(0) = Val(Mid(Lbprog.Wyapo(I), 1, 2)) : Wm1(0) = Val(Mid(Lbprog.Wyapo(I), 4, 2))
                    Wo2(0) = Val(Mid(Lbprog.Wyeos(I), 1, 2)) : Wm2(0) = Val(Mid(Lbprog.Wyeos(I), 4, 2))
                    ' An end hour below the start hour means the interval passes midnight. For
                    ' 22:30 to 01:15 the end becomes 25, giving 3 − 0.25 = 2.75 hours, stored as
                    ' 275.
                    If Wo1(0) > Wo2(0) Then Wo2(0) = Wo2(0) + 24
                    ' When I45 is nonzero the hours are truncated and one is added, so 2.75
                    ' becomes 300 and exactly 3.0 becomes 400.
                    If Kin.I45 = 0 Then
                        Kin.Khours(2) += ((Wo2(0) - Wo1(0)) + (Wm2(0) - Wm1(0)) / 60) * 100
                    Else
                        Kin.Khours(2) += (Int((Wo2(0) - Wo1(0)) + (Wm2(0) - Wm1(0)) / 60) + 1) * 100
                    End If
                End If
                If Trim(Lbprog.Woapo(I)) <> "" And Trim(Lbprog.Woeos(I)) <> "" Then
                    Wo1(1) = Val(Mid(Lbprog.Woapo(I), 1, 2)) : Wm1(1) = Val(Mid(Lbprog.Woapo(I), 4, 2))
                    Wo2(1) = Val(Mid(Lbprog.Woeos(I), 1, 2)) : Wm2(1) = Val(Mid(Lbprog.Woeos(I), 4, 2))
                    If Wo1(1) > Wo2(1) Then Wo2(1) = Wo2(1) + 24
                    If Kin.I45 = 0 Then
                        ' The second interval accumulates in Khours(0), while the first goes to
                        ' Khours(2).
                        Kin.Khours(0) += ((Wo2(1) - Wo1(1)) + (Wm2(1) - Wm1(1)) / 60) * 100
                    Else
                        Kin.Khours(0) += (Int((Wo2(1) - Wo1(1)) + (Wm2(1) - Wm1(1)) / 60) + 1) * 100
                    End If
                End If
                CalcNyxtArg(Day, Wo1, Wo2, Wm1, Wm2)
                ' Keeps the form responsive while the days are processed.
                System.Windows.Forms.Application.DoEvents()
            End If
        Next I

        Call CalcMis(Kin, 1, False, True, False)

        ' Copies the day arrays into Kin for the inserts that follow, and clears Repo.
        Kin.Xhmer = Lbprog.Whmer
        For I = 0 To 59
            Kin.Yday(I) = Lbprog.Wday(I)
            Kin.Ytypes(I) = Lbprog.Wtypes(I)
            Kin.Yapo(I) = Lbprog.Wyapo(I)
            Kin.Yeos(I) = Lbprog.Wyeos(I)
            Kin.Oapo(I) = Lbprog.Woapo(I)
            Kin.Oeos(I) = Lbprog.Woeos(I)
            Kin.Repo(I) = ""
        Next I
        ' Deletes this employee's existing records for the month so that an import replaces them
        ' instead of adding to them; some tables are limited to type 0.
        NewCmd("Delete From Kins Where Ccode=? And Ecode=? And Ketos=" & Kin.Ketos & " And Kmonth=" & Kin.Kmonth & " And Kapod=0", Kin.Ccode, Kin.Ecode).Execute()
        NewCmd("Delete From KinsIst Where Ccode=? And Ecode=? And Ietos=" & Kin.Ketos & " And Imonth=" & Kin.Kmonth & " And Iapod=0", Kin.Ccode, Kin.Ecode).Execute()
        NewCmd("Delete From KinsApd Where Ccode=? And Ecode=? And Aetos=" & Kin.Ketos & " And Amonth=" & Kin.Kmonth & " And AapodType=0", Kin.Ccode, Kin.Ecode).Execute()
        NewCmd("Delete From KinsHmer Where Ccode=? And Ecode=? And Xetos=" & Kin.Ketos & " And Xmonth=" & Kin.Kmonth, Kin.Ccode, Kin.Ecode).Execute()
        NewCmd("Delete From KinsYper Where Ccode=? And Ecode=? And Yetos=" & Kin.Ketos & " And Ymonth=" & Kin.Kmonth, Kin.Ccode, Kin.Ecode).Execute()
        Call InsertBasics(Kin)
        Call UpdateKins(Kin)
        Call UpdateKinsIst(Kin)
        Call UpdateKinsApd(Kin)
        Call UpdateKinsYper(Kin)
        GoTo C_KinVR_End
' Any error shows a message and ends the routine; statements that already ran, such as the
' deletes, are not undone here.
C_KinVH: MsgBox(Err.Description) : Resume C_KinVR_End
C_KinVR_End:
        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' Splits an interval's night hours (22:00–06:00) and holiday hours. Values are counted in
    ''' tenths of an hour and then multiplied by 10 into Khours, matching the hundredths used in
    ''' CalcErg.
    ''' </summary>
    Private Sub CalcNyxtArg(ByRef Wdate As Date, ByRef Wo1() As Short, ByRef Wo2() As Short, ByRef Wm1() As Short, ByRef Wm2() As Short)
        Dim Wsab, Wkyr, C1, I As Byte
        Dim W_sab, W_kyr As Boolean
        Dim Wnyxt(2) As Single

        Wnyxt(0) = 0 : Wnyxt(1) = 0 : Wnyxt(2) = 0
        For I = 0 To 1
            ' True when the day is a Sunday or its "ddMM" matches one of the first 20 entries of
            ' Cargies (30 when Idaskal is 1); W_kyr tests the following day the same way.
            W_sab = Weekday(Wdate, vbSunday) = 1
            W_kyr = Weekday(System.DateTime.FromOADate(Wdate.ToOADate + 1), vbSunday) = 1
            If W_sab = False Then
                For Wsab = 0 To 19 + IIf(Kin.Idaskal = 1, 10, 0)
                    If Format(Wdate, "ddMM") = Mid(Lbprog.GlComp.Cargies(Wsab), 1, 4) Then
                        W_sab = True
                        Exit For
                    End If
                Next Wsab
            End If
            If W_kyr = False Then
                For Wkyr = 0 To 19 + IIf(Kin.Idaskal = 1, 10, 0)
                    If Format(System.DateTime.FromOADate(Wdate.ToOADate + 1), "ddMM") = Mid(Lbprog.GlComp.Cargies(Wkyr), 1, 4) Then W_kyr = True
                Next Wkyr
            End If
            ' On a flagged day the whole interval is first counted as holiday time, and the night
            ' parts are subtracted from it later.
            If W_sab = True Then Wnyxt(1) += (((Wo2(I) - Wo1(I)) + (Wm2(I) - Wm1(I)) / 60) * 10)
            ' Αν τελείωσε μετά απο 22:00
            If Wo2(I) >= 22 Then
                If W_sab = False Then
                    C1 = 0
                Else
                    C1 = 2
                End If
                ' Αν τελείωσε μέσα στο ημερολογιακό 
                If Wo2(I) < 24 Then
                    ' Αν ξεκίνησε πριν απο τις 22
                    If Wo1(I) < 22 Then
                        Wnyxt(C1) += (Wo2(I) - 22) * 10
                    Else
                        Wnyxt(C1) += ((Wo2(I) - Wo1(I)) - Wm1(I) / 60) * 10
                    End If
                    Wnyxt(C1) += Wm2(I) / 60 * 10
                Else
                    ' Αν ξεκίνησε πριν απο τις 22
                    If Wo1(I) < 22 Then
                        ' When the interval starts before 22:00 and ends after midnight, the whole
                        ' 22:00–24:00 stretch (20 tenths) is counted.
                        Wnyxt(C1) += 20
                    Else
                        Wnyxt(C1) += ((24 - Wo1(I)) - Wm1(I) / 60) * 10
                    End If
                    If W_kyr = False Then
                        C1 = 0
                    Else
                        C1 = 2
                    End If
                    ' An end at exactly 24 is a 00:MM finish, so only those minutes go to the next
                    ' day's bucket.
                    If Wo2(I) = 24 Then Wnyxt(C1) += Wm2(I) / 60 * 10
                End If
            End If
            ' Αν τελείωσε μετά τις 00:00
            If Wo2(I) > 24 Then
                If W_kyr = False Then
                    C1 = 0
                Else
                    C1 = 2
                End If
                If Wo2(I) < 30 Then
                    Wnyxt(C1) += ((Wo2(I) - 24) + Wm2(I) / 60) * 10
                Else
                    Wnyxt(C1) += 60
                End If
            End If
            ' Αν ξεκίνησε πριν τις 06:00
            If Wo1(I) < 6 Then
                If W_sab = False Then
                    C1 = 0
                Else
                    C1 = 2
                End If
                If Wo2(I) >= 6 Then
                    Wnyxt(C1) += (6 - Wo1(I)) * 10
                Else
                    Wnyxt(C1) += ((Wo2(I) - Wo1(I)) + Wm2(I) / 60) * 10
                End If
                Wnyxt(C1) -= (Wm1(I) / 60 * 10)
            End If
        Next I
        ' What remains in bucket 1 is the daytime holiday part, floored at zero.
        Wnyxt(1) = Wnyxt(1) - Wnyxt(0) - Wnyxt(2)
        If Wnyxt(1) < 0 Then Wnyxt(1) = 0
        ' Multiplying by 10 turns 27.5 tenths into 275, the same scale as Khours(2).
        Kin.Khours(5) += Wnyxt(0) * 10
        Kin.Khours(6) += Wnyxt(1) * 10
        Kin.Khours(7) += Wnyxt(2) * 10

    End Sub

End Class
