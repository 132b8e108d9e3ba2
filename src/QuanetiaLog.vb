' Prints an accounting-entry report of payroll amounts for one company, year and month, grouped by
' pay type and optionally by employee, cost centre or a per-employee grouping field. The Load
' handler prepares the form, date defaults and the account codes in Logs. The cost-centre button
' stores a selection that PrtLogArth reads back from Lbprog.ScrStr by position. PrtLogArth walks
' the joined Kins/Ergaz rows, adds each counted row into the shared Ltot and LtotYp totals, and
' calls PrtOne at every group break. PrtOne prints the totals and then zeroes them for the next
' group. With Appl.QuanetiaNo = 1, only employees found in the Quanetia table are counted, and the
' overtime and cost-centre features are off.
Option Strict Off
Option Explicit On
Imports Microsoft.VisualBasic.Compatibility
Public Class QuanetiaLog
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Keypr holds the last key code left by KeyDown and decides whether Activated refocuses Etos.
    ''' FldCnt is filled by CountCtrls and passed to the Lbmodule key-navigation helpers.
    ''' </summary>
    Dim Keypr, FldCnt As Short
    ''' <summary>
    ''' Account codes for each total bucket, filled by FixLogsQuanetia. The indices match Ltot.
    ''' </summary>
    Dim Logs(27) As String
    ''' <summary>
    ''' Each bucket is a sum in cents, zeroed before the first row and again by PrtOne after each
    ''' group is printed.
    ''' </summary>
    Dim Ltot(27) As Integer
    ''' <summary>
    ''' Set to False while the EktTyp combo has focus, so Up and Down change its selection instead
    ''' of moving between fields.
    ''' </summary>
    Dim KeysEnabled As Boolean
    ''' <summary>
    ''' Assigned only in Load when QuanetiaNo &lt;&gt; 1, which is also the only case in which
    ''' PrtOne prints the line that uses it.
    ''' </summary>
    Dim LogYp As String
    ''' <summary>
    ''' Running overtime amount in cents for the current group, taken from selected Kaxia entries of
    ''' each counted row.
    ''' </summary>
    Dim LtotYp As Integer
    Private Sub Exodos()
        Me.Close()
    End Sub
    Private Sub EktTyp_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles EktTyp.Enter
        KeysEnabled = False
    End Sub
    Private Sub EktTyp_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles EktTyp.Leave
        KeysEnabled = True
        ' Only mode 0 (totals) uses a cost-centre filter, so leaving any other mode clears an
        ' earlier selection and disables the button.
        If EktTyp.SelectedIndex <> 0 Then Lbprog.ScrStr = ""
        Epilbut.Enabled = (EktTyp.SelectedIndex = 0)
    End Sub
    Private Sub Epilbut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Epilbut.Click
        Dim xleft, xtop As Short
        Dim rsl As New ADODB.Recordset
        Dim Vsk As String
        Vsk = ""
        ' Uses the same filter and order as the query in PrtLogArth, so the n-th item in this list
        ' is the n-th code that the '1' flags in Lbprog.ScrStr are matched against.
        rsl.Open("Select Cline From Codes Where Left(Ccode,2)='05' Order By Ccode", Lbmodule.MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
        If rsl.RecordCount > 0 Then
            rsl.MoveFirst()
            Do
                ' Builds a pipe-separated list such as "A|B|C|"; when no codes exist the list
                ' stays empty and no picker is shown.
                Vsk = Vsk & Trim(rsl.Fields(0).Value) & "|"
                rsl.MoveNext()
                If rsl.EOF Then Exit Do
            Loop
        End If
        rsl.Close()
        If Vsk <> "" Then
            Lbscroll.MdiParent = Main
            Lbscroll.Show()
            ' Centres the picker in the main client area; for example, a width of 1000 and a
            ' picker 400 wide give xleft = 300.
            xleft = (Lbmodule.MainClWid - Lbscroll.Width) / 2
            xtop = (Lbmodule.MainClHei - Lbscroll.Height) / 2
            Lbscroll.InitScroll(xleft, xtop, "Επιλογή Κ.Κοστους", Vsk, True)
        End If
        rsl = Nothing
    End Sub
    Private Sub QuanetiaLog_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
        If Me.WindowState = System.Windows.Forms.FormWindowState.Minimized Then Exit Sub
        ' Refocuses the year field only when the last key was fully handled (Keypr = 0), so
        ' reactivating after an ordinary keystroke leaves focus where it was.
        If Keypr = 0 Then Etos.Focus()
    End Sub
    Private Sub ForAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Clicking any child control brings this form to the front, except for controls named
        ' "Find..." and buttons. Because the check is late-bound, every sender must expose Name.
        If Strings.Left(sender.Name, 4) <> "Find" And Not TypeOf sender Is Button Then Me.Activate()
    End Sub
    Private Sub Frm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Click
        Activate()
    End Sub
    Private Sub QuanetiaLog_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        'add a click event to every control on the form
        Dim controls As New List(Of Control)
        ' GetNextControl walks the form's controls in tab order and returns Nothing after the last
        ' one, which ends the loop.
        Dim ctrl As Control = Me.GetNextControl(Me, True)
        controls.Add(ctrl)
        Do Until ctrl Is Nothing
            ctrl = Me.GetNextControl(ctrl, True)
            If Not ctrl Is Nothing Then controls.Add(ctrl)
        Loop
        For Each c As Control In controls
            AddHandler c.Click, AddressOf ForAll_Click
        Next c
        'Set the upper-left corner of the form.
        Me.Top = VB6.TwipsToPixelsY(150)
        Me.Left = VB6.TwipsToPixelsX(160)
        Keypr = 0
        KeysEnabled = True
        Lbprog.ScrStr = ""
        LoadPrtImages(Me, 0, ImgLst, Tools)
        FixColors(Me)
        ' FldCnt must be set here before any key handling, because KeyDown passes it to the
        ' navigation helpers.
        CountCtrls((Me), FldCnt)
        Etos.Text = CStr(Year(Lbmodule.Sdate))
        Mon.Text = CStr(Month(Lbmodule.Sdate))
        EktTyp.SelectedIndex = 0
        Ccode.Text = Lbmodule.Scomp
        Lbprog.LoadFrmComp(Me, Ccode.Text, Cepon.Text)
        ' The toolbar item at index 1 is hidden; Tools_ButtonClick still maps it to printing like
        ' index 0.
        Tools.Items(1).Visible = False
        FixLogsQuanetia(Logs)
        ' The overtime line uses this fixed account and applies only when QuanetiaNo<>1.
        If Appl.QuanetiaNo <> 1 Then
            LogYp = "60010200"
            LtotYp = 0
        End If
        ' With QuanetiaNo=1 the cost-centre filter is never applied, so the selection button is hidden.
        If Appl.QuanetiaNo = 1 Then Epilbut.Visible = False
    End Sub
    Private Sub QuanetiaLog_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        ' The modifier bits sit above bit 16 of KeyData, so Shift is 0 only with no
        ' Shift/Ctrl/Alt. For example, Ctrl+Return gives 2, and the key is ignored.
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        If Shift = 0 Then
            Select Case KeyCode
                Case System.Windows.Forms.Keys.Return
                    eventArgs.Handled = True
                    ' Return always moves to the next field, even inside the combo, unlike
                    ' Up/Down, which KeysEnabled gates.
                    Lbmodule.KeyDown(Me, FldCnt, Me.ActiveControl.TabIndex, True)
                    KeyCode = 0
                Case System.Windows.Forms.Keys.Up
                    If KeysEnabled Then eventArgs.Handled = True : Lbmodule.KeyUp(Me, FldCnt, Me.ActiveControl.TabIndex, True) : KeyCode = 0
                Case System.Windows.Forms.Keys.Down
                    If KeysEnabled Then eventArgs.Handled = True : Lbmodule.KeyDown(Me, FldCnt, Me.ActiveControl.TabIndex, True) : KeyCode = 0
                Case System.Windows.Forms.Keys.Escape
                    eventArgs.Handled = True
                    Exodos()
                Case System.Windows.Forms.Keys.F10
                    eventArgs.Handled = True
                    PrtLogArth()
                    KeyCode = 0
            End Select
        End If
        ' Handled keys set KeyCode to 0, so Keypr is 0 after them; Escape keeps its code, but the
        ' form is already closing.
        Keypr = KeyCode
    End Sub
    Private Sub Mon_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Mon.Enter
        Mon.SelectionStart = 0
        Mon.SelectionLength = Mon.MaxLength
    End Sub
    Private Sub Mon_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Mon.Leave
        FixNumTxt(Mon, 0, False)
        ' For example, Val("13") or an empty box (Val gives 0) falls back to the month of
        ' Lbmodule.Sdate.
        If Val(Mon.Text) = 0 Or Val(Mon.Text) > 12 Then Mon.Text = CStr(Month(Lbmodule.Sdate))
    End Sub
    Private Sub Etos_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Etos.Enter
        Etos.SelectionStart = 0
        Etos.SelectionLength = Etos.MaxLength
    End Sub
    Private Sub Etos_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Etos.Leave
        FixNumTxt(Etos, 0, False)
        ' A year shorter than four characters, such as "24", is replaced by the year of
        ' Lbmodule.Sdate.
        If Len(Trim(Etos.Text)) < 4 Then Etos.Text = CStr(Year(Lbmodule.Sdate))
    End Sub
    Private Sub Tools_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button3.Click, Button2.Click, Button1.Click
        Dim Button As System.Windows.Forms.ToolStripItem = eventSender
        ' The button's position in its toolbar picks the action: 0 and 1 print, 2 closes.
        Select Case Button.Owner.Items.IndexOf(Button)
            Case 0, 1 : PrtLogArth()
            Case 2 : Exodos()
        End Select
    End Sub
    Private Sub PrtLogArth()
        Dim Rslt, QuanetiaRslt As New ADODB.Recordset
        Dim PrtPrt As New Lbprint
        Dim Prtkin As Lbprog.Kinrec
        Dim i As Byte
        Dim ErgApodes, Prts As String
        Dim Qr As String
        Dim GoOn, Anyrow As Boolean
        Dim Oapod As Byte
        ' Orec(0) first counts code rows while ScrStr is matched, then holds the bookmark of the
        ' current group's first row. Orec(1) receives the next group's start from PrtOne.
        Dim Orec() As Object = New Object(1) {}
        Prtkin.Initialize()
        If Lbprog.ScrStr <> "" And Appl.QuanetiaNo <> 1 Then
            Rslt.Open("Select Ccode From Codes Where Left(Ccode,2)='05' Order By Ccode", Lbmodule.MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
            If Rslt.RecordCount > 0 Then
                Rslt.MoveFirst()
                Orec(0) = 0
                Do
                    Orec(0) = Orec(0) + 1
                    ' Position n of ScrStr flags the n-th code. For example, ScrStr "101" over
                    ' codes ending 1001, 1002 and 1003 gives ErgApodes = "10011003".
                    If Mid(Lbprog.ScrStr, CInt(Orec(0)), 1) = "1" Then
                        ErgApodes = ErgApodes & Strings.Right(CStr(Rslt.Fields(0).Value), 4)
                    End If
                    Rslt.MoveNext()
                    If Rslt.EOF Then Exit Do
                Loop
            End If
            Rslt.Close()
        End If
        'choose recordset
        Qr = "Select Kins.Ccode,Kins.Ecode,Kins.Ketos,Kins.Kmonth,Kins.Kapod,Ergaz.EcostCod,Ergaz.Eepon,Ergaz.Eonoma,Ergaz.EonomPat,Ergaz.Eentoli From Kins Inner Join Ergaz On Kins.Ccode=Ergaz.Ccode And Kins.Ecode=Ergaz.Ecode Where Kins.Ccode='" & Replace(Ccode.Text, "'", "''") & "' And Kins.Ketos=" & Val(Etos.Text) & " And Kins.Kmonth=" & Val(Mon.Text)
        ' Modes: 0 totals per pay type, 1 per pay type with an employee list, 2 per employee and
        ' pay type, 3 per Eentoli value and pay type.
        Select Case EktTyp.SelectedIndex
            Case 0 : Qr = Qr & " Order By Kins.Kapod"
            Case 1 : Qr = Qr & " Order By Kins.Kapod,Kins.Ecode"
            Case 2 : Qr = Qr & " Order By Kins.Ecode,Kins.Kapod"
            Case 3 : Qr = Qr & " Order By Ergaz.Eentoli,Kins.Kapod"
        End Select
        Rslt.Open(Qr, Lbmodule.MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
        If Rslt.RecordCount > 0 Then
            PrtPrt.MdiParent = Main
            PrtPrt.Show()
            PrtPrt.InitTitles("LbCompDt  ErgDt", "Εταιρεία  Εργ/μενος")
            Rslt.MoveFirst()
            Prts = ""
            ' Seeds the group keys from the first row, so the first counted row is compared
            ' against its own values.
            If EktTyp.SelectedIndex = 3 Then Prts = CStr(Rslt.Fields(Rslt.Fields.Count - 1).Value)
            Oapod = Rslt.Fields(4).Value
            Orec(0) = Rslt.Bookmark
            Orec(1) = 0
            ' Totals are cleared here because a previous print may have left values in the
            ' form-level arrays.
            For i = 0 To 27 : Ltot(i) = 0 : Next
            LtotYp = 0
            Do
                GoOn = True
                ' The cost-centre filter applies only to totals mode and only when QuanetiaNo<>1.
                If (EktTyp.SelectedIndex = 0) And (ErgApodes <> "") And (Appl.QuanetiaNo <> 1) Then
                    For i = 1 To Len(ErgApodes) Step 4
                        ' Compares four-character slices. With ErgApodes "10011003" and a cost
                        ' code starting "1003", the first slice fails and the second sets GoOn,
                        ' which ends the loop. If no slice matches, GoOn stays False and the row
                        ' is skipped.
                        GoOn = (Mid(ErgApodes, i, 4) = Strings.Left(CStr(Rslt.Fields(Rslt.Fields.Count - 5).Value), 4))
                        If GoOn Then Exit For
                    Next
                End If
                If GoOn Then
                    ' Group break is checked before the current row is added, so PrtOne prints and
                    ' clears the previous group's totals. Rows skipped by the cost-centre filter
                    ' never trigger a break, and no break comes before the first counted row.
                    If Anyrow And ((Oapod <> Rslt.Fields(4).Value And (EktTyp.SelectedIndex <> 2)) Or (EktTyp.SelectedIndex = 3 And Prts <> Rslt.Fields(Rslt.Fields.Count - 1).Value)) Then
                        PrtOne(GoOn, PrtPrt, Rslt, QuanetiaRslt, Prtkin, Oapod, Prts, Orec)
                    End If
                    Anyrow = True
                    ' The group keys are updated only after a possible break, so PrtOne sees the
                    ' finished group's Kapod and Eentoli.
                    Oapod = Rslt.Fields(4).Value
                    If EktTyp.SelectedIndex = 3 Then Prts = CStr(Rslt.Fields(Rslt.Fields.Count - 1).Value)
                    Prtkin.Ccode = CStr(Rslt.Fields(0).Value)
                    Prtkin.Ecode = CStr(Rslt.Fields(1).Value)
                    Prtkin.Ketos = CShort(Rslt.Fields(2).Value)
                    Prtkin.Kmonth = CByte(Rslt.Fields(3).Value)
                    Prtkin.Kapod = CByte(Rslt.Fields(4).Value)
                    ' The Kinrec is reloaded and summed for this row before its Kaxia values are
                    ' read below.
                    Lbprog.LoadKinKin(Prtkin, False, False, True, False, False, False, False, False)
                    Lbprog.CalcKinSums(Prtkin)
                    ' With QuanetiaNo=1, only employees that have a Quanetia row for that year and month are
                    ' counted.
                    If Appl.QuanetiaNo = 1 Then
                        GoOn = False
                        ' GoOn is recomputed here, so a value that PrtOne changed through its
                        ' ByRef parameter does not carry over to this row.
                        QuanetiaRslt.Open("Select Ccode From Quanetia Where Ccode='" & Replace(Prtkin.Ccode, "'", "''") & "' And Ecode='" & Replace(Prtkin.Ecode, "'", "''") & "' And Dyear=" & Prtkin.Ketos & " And Dmon=" & Prtkin.Kmonth, Lbmodule.MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
                        If QuanetiaRslt.RecordCount > 0 Then GoOn = True
                        QuanetiaRslt.Close()
                    End If
                    If GoOn Then
                        ' Ltot is passed to FixAthrhoQuanetia together with the first four
                        ' characters of the employee's cost code; PrtOne prints its totals from
                        ' this array.
                        Lbmodule.FixAthrhoQuanetia(Prtkin, Ltot, Strings.Left(CStr(Rslt.Fields(Rslt.Fields.Count - 5).Value), 4))
                        ' Adds Kaxia entries 1–4 and 8–11. For example, Kaxia(1) = 1500 and
                        ' Kaxia(9) = 500 add 2000 cents.
                        If Appl.QuanetiaNo <> 1 Then LtotYp = LtotYp + Prtkin.Kaxia(1) + Prtkin.Kaxia(2) + Prtkin.Kaxia(3) + Prtkin.Kaxia(4) + Prtkin.Kaxia(8) + Prtkin.Kaxia(9) + Prtkin.Kaxia(10) + Prtkin.Kaxia(11)
                        ' In mode 2 each counted row is printed and cleared at once, so its totals
                        ' cover one employee and pay type.
                        If EktTyp.SelectedIndex = 2 Then PrtOne(GoOn, PrtPrt, Rslt, QuanetiaRslt, Prtkin, Oapod, Prts, Orec)
                    End If
                End If
                Rslt.MoveNext()
                If Rslt.EOF Then Exit Do
            Loop
            ' Prints the last open group. Mode 2 is excluded because every row was already
            ' printed. The cursor is at EOF here, which PrtOne handles by moving back to the last
            ' row.
            If EktTyp.SelectedIndex <> 2 Then PrtOne(GoOn, PrtPrt, Rslt, QuanetiaRslt, Prtkin, Oapod, Prts, Orec)
            'add a title to the form
            PrtPrt.FixTitles("Λογιστικό Αρθρο Εκτάκτων Κλάδου " & Me.Cepon.Text & " (" & Mon.Text & "/" & Me.Etos.Text & ")", 0, False)
            PrtPrt.FixTitles("Εταιρεία/Αποδοχές                                                |", 1, True)
            PrtPrt.FixTitles("Λογαριασμός     |                                  |         Ποσό|", 2, True)
            PrtPrt.FixTitles("                |Επώνυμο/Ονομα/Πατρώνυμο/Εντολή    |             |", 3, True)
            ' 66 is the same line width that PrtOne pads its lines to.
            PrtPrt.Initprint(66, 4, 0, 0, True, True, False, "", "Sample Company", "")
            PrtPrt.PictPages()
        Else
            ErrMess(18, "", "", 0)
        End If
        Rslt.Close()
        Rslt = Nothing
        QuanetiaRslt = Nothing
        ' The cost-centre selection is used once and must be made again before the next print.
        Lbprog.ScrStr = ""
    End Sub
    ''' <summary>
    ''' Prints one group from the current Ltot and LtotYp and then zeroes them. Oapod and Ofld carry
    ''' the finished group's Kapod and Eentoli. RecNo(0) is the bookmark of the group's first row,
    ''' which mode 1 needs to list its employees.
    ''' </summary>
    Private Sub PrtOne(ByRef GoOn As Boolean, ByRef Prt As Lbprint, ByRef Rslt As ADODB.Recordset, ByRef QuanetiaRslt As ADODB.Recordset, ByRef Prtkin As Lbprog.Kinrec, ByRef Oapod As Byte, ByRef Ofld As String, ByRef RecNo() As Object)
        Dim i As Byte
        Dim Prts, Prtn As String
        ' For example, Ltot(0) = 100000 and Ltot(1) = 20000 with the other listed buckets at 0
        ' give 120000, which prints as 1,200.00.
        Ltot(17) = Ltot(0) + Ltot(1) + Ltot(2) + Ltot(3) + Ltot(4) + Ltot(5) + Ltot(6) + Ltot(7) + Ltot(20) + Ltot(21) + Ltot(22) + Ltot(25)
        Ltot(18) = Ltot(0) + Ltot(1) + Ltot(2) + Ltot(3) + Ltot(4) + Ltot(5) + Ltot(6) + Ltot(7) + Ltot(20) + Ltot(21) + Ltot(22) + Ltot(25)
        'print title
        Prts = Me.Cepon.Text & New String(" "c, 41 - Len(Cepon.Text))
        Prts = Prts & Lbprog.FixApod(Oapod)
        Prts = Prts & New String(" "c, 66 - Len(Prts))
        Prt.PutLine(Prts & "1^   ", Ccode.Text)
        'print code&name and titles
        If EktTyp.SelectedIndex = 2 Then
            ' At the final flush the cursor is past the end, so it is moved back to read the name
            ' fields from the last row.
            If Rslt.EOF Then Rslt.MoveLast()
            ' The surname, name and father's name are trimmed, joined with spaces and cut to 34
            ' characters, then padded to the 66-column layout.
            Prts = (New String(" "c, 17)) & Mid(Trim(Rslt.Fields(Rslt.Fields.Count - 4).Value) & " " & Trim(Rslt.Fields(Rslt.Fields.Count - 3).Value) & " " & Trim(Rslt.Fields(Rslt.Fields.Count - 2).Value), 1, 34)
            Prts = Prts & New String(" "c, 66 - Len(Prts))
            Prt.PutLine(Prts & "2^   ", Ccode.Text & New String(" "c, 47 - Len(Ccode.Text)) & Ccode.Text & New String(" "c, 10 - Len(Ccode.Text)) & Rslt.Fields(1).Value)
        End If
        If EktTyp.SelectedIndex = 3 Then
            If Rslt.EOF Then Rslt.MoveLast()
            Prts = (New String(" "c, 17)) & Ofld
            Prts = Prts & New String(" "c, 66 - Len(Prts))
            Prt.PutLine(Prts & "2^   ", Ccode.Text & New String(" "c, 47 - Len(Ccode.Text)) & Ccode.Text & New String(" "c, 10 - Len(Ccode.Text)) & Rslt.Fields(1).Value)
        End If
        'print amounts
        Prts = Logs(0) & New String(" "c, 9)
        Prts = Prts & "Ακαθάριστες Αποδοχές               "
        ' Amounts are held in cents. Overtime is taken out of gross because it has its own line
        ' when QuanetiaNo<>1; otherwise LtotYp stays 0. For example, 123456 and 20000 print as
        ' 1,034.56.
        Prtn = Format((Ltot(0) - LtotYp) / 100, "##,###,##0.00")
        ' 2147483647 cents formats to 21,474,836.47, exactly 13 characters. A negative amount of
        ' that size gains a minus sign and prints as 13 asterisks.
        If Len(Prtn) > 13 Then Prtn = New String("*"c, 13)
        Prtn = New String(" "c, 13 - Len(Prtn)) & Prtn
        Prts = Prts & Prtn
        Prt.PutLine(Prts & "2    ", Ccode.Text)
        ' This line is printed only when QuanetiaNo <> 1, the same condition under which Load sets
        ' LogYp.
        If Appl.QuanetiaNo <> 1 Then
            Prts = LogYp & New String(" "c, 9)
            Prts = Prts & "Υπερωρίες                          "
            Prtn = Format((LtotYp) / 100, "##,###,##0.00")
            If Len(Prtn) > 13 Then Prtn = New String("*"c, 13)
            Prtn = New String(" "c, 13 - Len(Prtn)) & Prtn
            Prts = Prts & Prtn
            Prt.PutLine(Prts & "2    ", Ccode.Text)
        End If
        Prts = Logs(20) & New String(" "c, 9)
        Prts = Prts & "Ακαθάριστες Αποδοχές AEI           "
        Prtn = Format((Ltot(20)) / 100, "##,###,##0.00")
        If Len(Prtn) > 13 Then Prtn = New String("*"c, 13)
        Prtn = New String(" "c, 13 - Len(Prtn)) & Prtn
        Prts = Prts & Prtn
        Prt.PutLine(Prts & "2    ", Ccode.Text)
        Prts = Logs(21) & New String(" "c, 9)
        Prts = Prts & "Ακαθάριστες Αποδοχές TEI           "
        Prtn = Format((Ltot(21)) / 100, "##,###,##0.00")
        If Len(Prtn) > 13 Then Prtn = New String("*"c, 13)
        Prtn = New String(" "c, 13 - Len(Prtn)) & Prtn
        Prts = Prts & Prtn
        Prt.PutLine(Prts & "2    ", Ccode.Text)
        Prts = Logs(1) & New String(" "c, 9)
        Prts = Prts & "Εργοδοτικές εισφορές ΙΚΑ-TAΠIT     "
        Prtn = Format((Ltot(1)) / 100, "##,###,##0.00")
        If Len(Prtn) > 13 Then Prtn = New String("*"c, 13)
        Prtn = New String(" "c, 13 - Len(Prtn)) & Prtn
        Prts = Prts & Prtn
        Prt.PutLine(Prts & "2    ", Ccode.Text)
        ' This line is likewise printed only when QuanetiaNo <> 1.
        If Appl.QuanetiaNo <> 1 Then
            Prts = Logs(22) & New String(" "c, 9)
            Prts = Prts & "Εργοδοτικές εισφορές ΙΚΑ TEI       "
            Prtn = Format((Ltot(22)) / 100, "##,###,##0.00")
            If Len(Prtn) > 13 Then Prtn = New String("*"c, 13)
            Prtn = New String(" "c, 13 - Len(Prtn)) & Prtn
            Prts = Prts & Prtn
            Prt.PutLine(Prts & "2    ", Ccode.Text)
        End If
        Prts = Logs(2) & New String(" "c, 9)
        Prts = Prts & "Κλάδος σύνταξης                    "
        Prtn = Format((Ltot(2)) / 100, "##,###,##0.00")
        If Len(Prtn) > 13 Then Prtn = New String("*"c, 13)
        Prtn = New String(" "c, 13 - Len(Prtn)) & Prtn
        Prts = Prts & Prtn
        Prt.PutLine(Prts & "2    ", Ccode.Text)
        Prts = Logs(3) & New String(" "c, 9)
        Prts = Prts & "Επασφάλ. ΒΑΕ                       "
        Prtn = Format((Ltot(3)) / 100, "##,###,##0.00")
        If Len(Prtn) > 13 Then Prtn = New String("*"c, 13)
        Prtn = New String(" "c, 13 - Len(Prtn)) & Prtn
        Prts = Prts & Prtn
        Prt.PutLine(Prts & "2    ", Ccode.Text)
        Prts = Logs(4) & New String(" "c, 9)
        Prts = Prts & "Επασφαλ. ΥΒΑΕ                      "
        Prtn = Format((Ltot(4)) / 100, "##,###,##0.00")
        If Len(Prtn) > 13 Then Prtn = New String("*"c, 13)
        Prtn = New String(" "c, 13 - Len(Prtn)) & Prtn
        Prts = Prts & Prtn
        Prt.PutLine(Prts & "2    ", Ccode.Text)
        Prts = Logs(5) & New String(" "c, 9)
        Prts = Prts & "Κλάδος Υγείας Χρήμα                "
        Prtn = Format((Ltot(5)) / 100, "##,###,##0.00")
        If Len(Prtn) > 13 Then Prtn = New String("*"c, 13)
        Prtn = New String(" "c, 13 - Len(Prtn)) & Prtn
        Prts = Prts & Prtn
        Prt.PutLine(Prts & "2    ", Ccode.Text)
        Prts = Logs(25) & New String(" "c, 9)
        Prts = Prts & "Κλάδος Υγείας Είδος                "
        Prtn = Format((Ltot(25)) / 100, "##,###,##0.00")
        If Len(Prtn) > 13 Then Prtn = New String("*"c, 13)
        Prtn = New String(" "c, 13 - Len(Prtn)) & Prtn
        Prts = Prts & Prtn
        Prt.PutLine(Prts & "2    ", Ccode.Text)
        Prts = Logs(6) & New String(" "c, 9)
        Prts = Prts & "Κλ.Επικουρ.Συντ.Επασφ.ΒΑΕ ΥΒΑΕ     "
        Prtn = Format((Ltot(6)) / 100, "##,###,##0.00")
        If Len(Prtn) > 13 Then Prtn = New String("*"c, 13)
        Prtn = New String(" "c, 13 - Len(Prtn)) & Prtn
        Prts = Prts & Prtn
        Prt.PutLine(Prts & "2    ", Ccode.Text)
        Prts = Logs(7) & New String(" "c, 9)
        Prts = Prts & "Εργοδοτικές εισφορές επιστροφή     "
        Prtn = Format((Ltot(7)) / 100, "##,###,##0.00")
        If Len(Prtn) > 13 Then Prtn = New String("*"c, 13)
        Prtn = New String(" "c, 13 - Len(Prtn)) & Prtn
        Prts = Prts & Prtn
        Prt.PutLine(Prts & "2    ", Ccode.Text)
        Prts = Logs(8) & New String(" "c, 9)
        Prts = Prts & "ΙΚΑ                                "
        Prtn = Format((Ltot(8)) / 100, "##,###,##0.00")
        If Len(Prtn) > 13 Then Prtn = New String("*"c, 13)
        Prtn = New String(" "c, 13 - Len(Prtn)) & Prtn
        Prts = Prts & Prtn
        Prt.PutLine(Prts & "2    ", Ccode.Text)
        Prts = Logs(9) & New String(" "c, 9)
        Prts = Prts & "Κλάδος σύνταξης                    "
        Prtn = Format((Ltot(9)) / 100, "##,###,##0.00")
        If Len(Prtn) > 13 Then Prtn = New String("*"c, 13)
        Prtn = New String(" "c, 13 - Len(Prtn)) & Prtn
        Prts = Prts & Prtn
        Prt.PutLine(Prts & "2    ", Ccode.Text)
        Prts = Logs(10) & New String(" "c, 9)
        Prts = Prts & "Επασφαλ. ΒΑΕ                       "
        Prtn = Format((Ltot(10)) / 100, "##,###,##0.00")
        If Len(Prtn) > 13 Then Prtn = New String("*"c, 13)
        Prtn = New String(" "c, 13 - Len(Prtn)) & Prtn
        Prts = Prts & Prtn
        Prt.PutLine(Prts & "2    ", Ccode.Text)
        Prts = Logs(11) & New String(" "c, 9)
        Prts = Prts & "Επασφάλ. ΥΒΑΕ                      "
        Prtn = Format((Ltot(11)) / 100, "##,###,##0.00")
        If Len(Prtn) > 13 Then Prtn = New String("*"c, 13)
        Prtn = New String(" "c, 13 - Len(Prtn)) & Prtn
        Prts = Prts & Prtn
        Prt.PutLine(Prts & "2    ", Ccode.Text)
        Prts = Logs(12) & New String(" "c, 9)
        Prts = Prts & "Κλάδος Υγείας Χρήμα                "
        Prtn = Format((Ltot(12)) / 100, "##,###,##0.00")
        If Len(Prtn) > 13 Then Prtn = New String("*"c, 13)
        Prtn = New String(" "c, 13 - Len(Prtn)) & Prtn
        Prts = Prts & Prtn
        Prt.PutLine(Prts & "2    ", Ccode.Text)
        Prts = Logs(26) & New String(" "c, 9)
        Prts = Prts & "Κλάδος Υγείας Ειδος                "
        Prtn = Format((Ltot(26)) / 100, "##,###,##0.00")
        If Len(Prtn) > 13 Then Prtn = New String("*"c, 13)
        Prtn = New String(" "c, 13 - Len(Prtn)) & Prtn
        Prts = Prts & Prtn
        Prt.PutLine(Prts & "2    ", Ccode.Text)
        Prts = Logs(27) & New String(" "c, 9)
        Prts = Prts & "Εισφορές ΤΑΠΙΤ                     "
        Prtn = Format((Ltot(27)) / 100, "##,###,##0.00")
        If Len(Prtn) > 13 Then Prtn = New String("*"c, 13)
        Prtn = New String(" "c, 13 - Len(Prtn)) & Prtn
        Prts = Prts & Prtn
        Prt.PutLine(Prts & "2    ", Ccode.Text)
        Prts = Logs(13) & New String(" "c, 9)
        Prts = Prts & "Κλάδος Πρόνοιας                    "
        Prtn = Format((Ltot(13)) / 100, "##,###,##0.00")
        If Len(Prtn) > 13 Then Prtn = New String("*"c, 13)
        Prtn = New String(" "c, 13 - Len(Prtn)) & Prtn
        Prts = Prts & Prtn
        Prt.PutLine(Prts & "2    ", Ccode.Text)
        Prts = Logs(14) & New String(" "c, 9)
        Prts = Prts & "Κλ.Επικουρ.Συντ.Επασφ. ΒΑΕ ΥΒΑΕ    "
        Prtn = Format((Ltot(14)) / 100, "##,###,##0.00")
        If Len(Prtn) > 13 Then Prtn = New String("*"c, 13)
        Prtn = New String(" "c, 13 - Len(Prtn)) & Prtn
        Prts = Prts & Prtn
        Prt.PutLine(Prts & "2    ", Ccode.Text)
        Prts = Logs(24) & New String(" "c, 9)
        Prts = Prts & "Εισφορά υπερ ΟΑΕΔ                  "
        Prtn = Format((Ltot(24)) / 100, "##,###,##0.00")
        If Len(Prtn) > 13 Then Prtn = New String("*"c, 13)
        Prtn = New String(" "c, 13 - Len(Prtn)) & Prtn
        Prts = Prts & Prtn
        Prt.PutLine(Prts & "2    ", Ccode.Text)
        Prts = Logs(15) & New String(" "c, 9)
        Prts = Prts & "ΦΜΥ                                "
        Prtn = Format((Ltot(15)) / 100, "##,###,##0.00")
        If Len(Prtn) > 13 Then Prtn = New String("*"c, 13)
        Prtn = New String(" "c, 13 - Len(Prtn)) & Prtn
        Prts = Prts & Prtn
        Prt.PutLine(Prts & "2    ", Ccode.Text)
        Prts = Logs(23) & New String(" "c, 9)
        Prts = Prts & "Εισφορά Αλληλεγγύης                "
        Prtn = Format((Ltot(23)) / 100, "##,###,##0.00")
        If Len(Prtn) > 13 Then Prtn = New String("*"c, 13)
        Prtn = New String(" "c, 13 - Len(Prtn)) & Prtn
        Prts = Prts & Prtn
        Prt.PutLine(Prts & "2    ", Ccode.Text)
        Prts = Logs(16) & New String(" "c, 9)
        Prts = Prts & "Προκαταβολές                       "
        Prtn = Format((Ltot(16)) / 100, "##,###,##0.00")
        If Len(Prtn) > 13 Then Prtn = New String("*"c, 13)
        Prtn = New String(" "c, 13 - Len(Prtn)) & Prtn
        Prts = Prts & Prtn
        Prt.PutLine(Prts & "2    ", Ccode.Text)

        Prts = Logs(17) & New String(" "c, 9)
        Prts = Prts & "Κατανομή / Κ.Α.                    "
        Prtn = Format((Ltot(17)) / 100, "##,###,##0.00")
        If Len(Prtn) > 13 Then Prtn = New String("*"c, 13)
        Prtn = New String(" "c, 13 - Len(Prtn)) & Prtn
        Prts = Prts & Prtn
        Prt.PutLine(Prts & "2    ", Ccode.Text)

        Prts = Logs(18) & New String(" "c, 9)
        Prts = Prts & "Κατανομή Αντίθετος                 "
        Prtn = Format((Ltot(18)) / 100, "##,###,##0.00")
        If Len(Prtn) > 13 Then Prtn = New String("*"c, 13)
        Prtn = New String(" "c, 13 - Len(Prtn)) & Prtn
        Prts = Prts & Prtn
        Prt.PutLine(Prts & "2    ", Ccode.Text)
        ' Mode 1 replaces the account line and the closing payable line with a per-employee list
        ' of amounts for the group.
        If EktTyp.SelectedIndex <> 1 Then
            Prts = Logs(19) & New String(" "c, 9)
            Prts = Prts & "Μεταβατικός Λογαριασμός            "
            Prtn = Format((Ltot(19)) / 100, "##,###,##0.00")
            If Len(Prtn) > 13 Then Prtn = New String("*"c, 13)
            Prtn = New String(" "c, 13 - Len(Prtn)) & Prtn
            Prts = Prts & Prtn
            Prt.PutLine(Prts & "2    ", Ccode.Text)

            Prts = New String(" "c, 17)
            Prts = Prts & "ΠΛΗΡΩΤΕΟ                           "
            Prtn = Format((Ltot(19)) / 100, "##,###,##0.00")
            If Len(Prtn) > 13 Then Prtn = New String("*"c, 13)
            Prtn = New String(" "c, 13 - Len(Prtn)) & Prtn
            Prts = Prts & Prtn
            Prt.PutLine(Prts & "2#   ", Ccode.Text)
        Else
            ' Saves where the next group starts. At EOF the last bookmark plus one is stored, so
            ' the walk below ends on EOF. In the single-line If, both statements after Else run
            ' only at EOF.
            If Not Rslt.EOF Then RecNo(1) = Rslt.Bookmark Else Rslt.MoveLast() : RecNo(1) = Rslt.Bookmark + 1
            ' Rewinds to the group's first row. The walk ends with the cursor back on RecNo(1),
            ' the row that caused the break, which the caller's loop then goes on to process.
            Rslt.Bookmark = RecNo(0)
            Do
                Prtkin.Ccode = CStr(Rslt.Fields(0).Value)
                Prtkin.Ecode = CStr(Rslt.Fields(1).Value)
                Prtkin.Ketos = CShort(Rslt.Fields(2).Value)
                Prtkin.Kmonth = CByte(Rslt.Fields(3).Value)
                Prtkin.Kapod = CByte(Rslt.Fields(4).Value)
                Lbprog.LoadKinKin(Prtkin, False, False, True, False, False, False, False, False)
                Lbprog.CalcKinSums(Prtkin)
                ' Repeats the Quanetia check, because this walk reloads rows independently of the
                ' caller. With QuanetiaNo <> 1, GoOn keeps the value passed in.
                If Appl.QuanetiaNo = 1 Then
                    GoOn = False
                    QuanetiaRslt.Open("Select Ccode From Quanetia Where Ccode='" & Replace(Prtkin.Ccode, "'", "''") & "' And Ecode='" & Replace(Prtkin.Ecode, "'", "''") & "' And Dyear=" & Prtkin.Ketos & " And Dmon=" & Prtkin.Kmonth, Lbmodule.MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
                    If QuanetiaRslt.RecordCount > 0 Then GoOn = True
                    QuanetiaRslt.Close()
                End If
                If GoOn Then
                    Prts = New String(" "c, 17) & Mid(Trim(Rslt.Fields(Rslt.Fields.Count - 4).Value) & " " & Trim(Rslt.Fields(Rslt.Fields.Count - 3).Value) & " " & Trim(Rslt.Fields(Rslt.Fields.Count - 2).Value), 1, 34)
                    ' Padding to 52 puts the 13-character amount in columns 53–65, aligned with
                    ' the amount column of the total lines.
                    Prts = Prts & New String(" "c, 52 - Len(Prts))
                    ' Splhr is read after LoadKinKin and CalcKinSums have run for this row, giving
                    ' the employee's own amount in cents.
                    Prtn = Format((Prtkin.Splhr) / 100, "##,###,##0.00")
                    If Len(Prtn) > 13 Then Prtn = New String("*"c, 13)
                    Prtn = New String(" "c, 13 - Len(Prtn)) & Prtn
                    Prts = Prts & Prtn
                    Prt.PutLine(Prts & "2    ", Ccode.Text & New String(" "c, 47 - Len(Ccode.Text)) & Ccode.Text & New String(" "c, 10 - Len(Ccode.Text)) & Rslt.Fields(1).Value)
                End If
                Rslt.MoveNext()
                If Rslt.EOF Then Exit Do
            Loop Until (Rslt.Bookmark = RecNo(1))
            ' The next group starts where this one ended, matching the Oapod update the caller
            ' makes after the break.
            RecNo(0) = RecNo(1)
            ' A blank 66-column line with the closing tag ends the employee list.
            Prt.PutLine(New String(" "c, 66) & "2#   ", "")
        End If
        ' Zeroing here makes each group's printed totals independent, and this is the only reset
        ' between groups inside one print.
        For i = 0 To 27
            Ltot(i) = 0
        Next
        LtotYp = 0
    End Sub
End Class
