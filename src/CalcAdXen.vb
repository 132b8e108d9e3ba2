' Lets the user pick a company by code and prints a per-employee report computed from employment
' periods in one fixed year. Ccode_Leave turns the code into a company name. PrtData is reached by
' F10 or the first two toolbar buttons: it queries the employees and calls CalcMonths for each row
' while Rslt0 is positioned on that row. It then sends padded fixed-width lines to an Lbprint
' window. KeyPr carries the last key from KeyDown to Activated, so that coming back from the F3
' search window copies Gcode(0) into Ccode.
Imports Microsoft.VisualBasic.Compatibility.VB6

Public Class CalcAdXen
    Dim Rslt0 As New ADODB.Recordset, Rslt1 As New ADODB.Recordset
    ''' <summary>
    ''' KeyPr holds the key last handled, and is 0 after navigation or printing. FldCnt is filled by
    ''' CountCtrls in Load and passed to every Lbmodule navigation call.
    ''' </summary>
    Dim KeyPr As Short, FldCnt As Short
    Dim Sql As String

    Private Sub Ccode_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Ccode.Leave
        ' A local recordset: a Leave can fire after FormClosing has set Rslt0 to Nothing, and while
        ' the report's Lbprint is shown (it takes the focus), when PrtData holds Rslt0 open.
        Dim Rslt0 As New ADODB.Recordset
        ' A blank code clears the name and skips the query entirely.
        If Trim(Ccode.Text) = "" Then Cepon.Text = "" : Exit Sub
        ' Quotes are doubled to keep the code inside the SQL literal. A keyset cursor
        ' makes RecordCount a real count.
        Rslt0.Open("Select Cepon From Company Where Ccode='" & Replace(Trim(Ccode.Text), "'", "''") & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
        If Rslt0.RecordCount > 0 Then
            Cepon.Text = Rslt0(0).Value
        Else
            ' A code with no matching company clears both boxes, so an unknown code never stays in
            ' the field.
            Ccode.Text = ""
            Cepon.Text = ""
        End If
        Rslt0.Close()
    End Sub

    Private Sub CalcAdXen_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        CompSel = True
        Rslt0 = Nothing
    End Sub

    Private Sub Exodos()
        Close()
    End Sub

    Private Sub ForAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' A click on any control other than the Find ones and Buttons brings this form forward.
        If Microsoft.VisualBasic.Left(sender.Name, 4) <> "Find" And Not TypeOf sender Is Button Then Activate()
    End Sub

    Private Sub Frm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Click
        Activate()
    End Sub

    Private Sub CalcAdXen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Walks the tab order from the form itself, so controls nested in containers also get the
        ' shared click handler.
        Dim clist As New List(Of Control)
        Dim c As Control = GetNextControl(Me, True)
        clist.Add(c)
        Do While Not c Is Nothing
            c = GetNextControl(c, True)
            If Not c Is Nothing Then clist.Add(c)
        Loop

        For Each ctl As Control In clist
            AddHandler ctl.Click, AddressOf ForAll_Click
        Next
        Top = TwipsToPixelsY(150) : Left = TwipsToPixelsX(160)
        KeyPr = 0
        CompSel = False
        LoadPrtImages(Me, 4, ImgLst, Tools)
        FixColors(Me)
        CountCtrls(Me, FldCnt)
        ' A company code preset in Scomp is copied in and resolved through the same Leave logic.
        If Scomp <> "" Then Ccode.Text = Scomp : Call Ccode_Leave(Ccode, New System.EventArgs())
    End Sub

    Private Sub CalcAdXen_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        ' Modifier flags sit above the low 16 bits of KeyData, so Shift is zero only when no
        ' Shift, Ctrl or Alt is held; modified keys do nothing here.
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        If Shift = 0 Then
            Select Case KeyCode
                Case System.Windows.Forms.Keys.Return
                    eventArgs.Handled = True
                    Lbmodule.KeyDown(Me, FldCnt, ActiveControl.TabIndex, True) : KeyCode = 0
                Case System.Windows.Forms.Keys.Up
                    eventArgs.Handled = True
                    Lbmodule.KeyUp(Me, FldCnt, ActiveControl.TabIndex, True) : KeyCode = 0
                Case System.Windows.Forms.Keys.Down
                    eventArgs.Handled = True
                    Lbmodule.KeyDown(Me, FldCnt, ActiveControl.TabIndex, True) : KeyCode = 0
                    eventArgs.Handled = True
                Case System.Windows.Forms.Keys.Escape
                    Exodos()
                Case System.Windows.Forms.Keys.F3
                    eventArgs.Handled = True
                    ' F3 opens the company search only from Ccode. KeyCode stays F3, so Activated
                    ' later picks up the chosen code.
                    If Microsoft.VisualBasic.Left(ActiveControl.Name, 5) = "Ccode" Then LbCompSrch.MdiParent = Main : LbCompSrch.Show()
                Case System.Windows.Forms.Keys.F10
                    eventArgs.Handled = True : PrtData() : KeyCode = 0
            End Select
        End If
        ' Return, the arrows and F10 store 0 here, so F3 survives into KeyPr for the Activated
        ' check.
        KeyPr = KeyCode
    End Sub

    Private Sub Tools_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button1.Click, Button2.Click, Button3.Click
        Dim eventButton As ToolStripItem = eventSender
        ' The button's position in its ToolStrip picks the action. Positions 0 and 1 set
        ' PopSelected to 1 or 2 before printing, and position 2 closes the form.
        Select Case eventButton.Owner.Items.IndexOf(eventButton)
            Case 0, 1
                PopSelected = eventButton.Owner.Items.IndexOf(eventButton) + 1
                PrtData()
            Case 2
                Call Exodos()
        End Select
    End Sub

    Private Sub Find0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Find0.Click
        ' Focus moves to Ccode first because the F3 branch checks the active control's name.
        Call Ccode.Focus() : Call CalcAdXen_KeyDown(Me, New KeyEventArgs(Keys.F3))
    End Sub

    Private Sub PrtData()
        Dim Pr0 As New Lbprint
        Dim Wdates(1) As Date
        If Trim(Ccode.Text) = "" Then Exit Sub
        On Error GoTo DataError
        KeyPr = 0

        LoadDtComp(Ccode.Text, 2020)
        ' Lists only employees with at least one period of Dtype 0 starting in the year, matched
        ' on both Ccode and Ecode.
        Sql = "Select Ccode,Ecode,Eepon,Eonoma,Eplhres,Efull,Eorario From Ergaz Where EypalOrom<=2 And Eoikodom=0 And Ccode='" & Replace(Trim(Ccode.Text), "'", "''") & "' And Exists (Select Ecode From ErgEnerg Where Left(Dapenerg,4)='2020' And ErgEnerg.Ccode=Ergaz.Ccode And ErgEnerg.Ecode=Ergaz.Ecode And Dtype=0) "
        Sql &= " Order By Ccode,Eepon,Eonoma"

        Rslt0.Open(Sql, MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
        Dim wys As Single, wday As Single
        If Rslt0.RecordCount > 0 Then
            Pr0.MdiParent = Main : Pr0.Show() : Pr0.InitTitles("LbCompDt  ErgDt", "Εταιρεία  Εργ/μενος ")
            Pr0.PutLine(Cepon.Text & Space(148 - Len(Cepon.Text)) & "1^   ", Ccode.Text)
            Rslt0.MoveFirst()
            Dim Sjep As String, Ssum0 As String, Mons As Single, Wdays As Byte, WeekHrs As Single
            Do
                ' Code, surname and first name are padded to 11, 31 and 16 columns so the numbers
                ' line up under the headings set by FixTitles.
                Sjep = Rslt0(1).Value & Space(11 - Len(Rslt0(1).Value)) & Rslt0(2).Value & Space(31 - Len(Rslt0(2).Value)) & Rslt0(3).Value & Space(16 - Len(Rslt0(3).Value))
                CalcMonths(Mons, Wdates)
                Ssum0 = Format(Mons, "##0.00") : Ssum0 = Space(10 - Len(Ssum0)) & Ssum0 : Sjep &= Ssum0 & " "
                ' When fields 4 and 5 both equal 1, the months are doubled directly; otherwise
                ' weekly hours from CntDH scale them by WeekHrs/40. For 3 months, the first case
                ' gives 6.00 and 6*534/25 = 128.16. With 20 weekly hours it gives 20/40*3*2 = 3.00
                ' and 64.08.
                If (Rslt0(4).Value = 1 And Rslt0(5).Value = 1) Then
                    wday = Math.Round(Mons * 2, 2)
                    wys = Math.Round(wday * 534 / 25, 2)
                Else
                    CntDH(CStr(Rslt0(6).Value), Wdays, WeekHrs, 0)
                    wday = Math.Round(WeekHrs / 40 * Mons * 2, 2)
                    wys = Math.Round(wday * 534 / 25, 2)
                End If
                Sjep &= Space(10 - Len(Format(wday, "##0.00"))) & Format(wday, "##0.00") & " " : Sjep &= Space(10 - Len(Format(wys, "##0.00"))) & Format(wys, "##0.00") & " "
                Pr0.PutLine(Sjep & "2    ", Ccode.Text & Space(47 - Len(Ccode.Text)) & Ccode.Text & Space(10 - Len(Ccode.Text)) & Rslt0(0).Value & Space(10 - Len(Rslt0(0).Value)))
                Rslt0.MoveNext()
            Loop Until Rslt0.EOF
            Pr0.FixTitles("Αποζημίωση Αδειας Εργαζομένων", 0, False)
            Pr0.FixTitles("Εταιρεία                                                                 Α  δ  ε  ι  α    |", 1, True)
            Pr0.FixTitles("Κωδικός   |Επώνυμο                       |Ονομα          |Μην.Αναστ.|Ημερ.Αποζ.|Ποσό Αποζ.|", 2, True)
            Pr0.Initprint(91, 3, 0, 0, True, True, False, "", "Sample Company Ltd", "")
            Pr0.PictPages()
        Else
            ErrMess(18, "", "", 0)
        End If
        Rslt0.Close()
        On Error GoTo 0
        Exit Sub
DataError:
        ' Error 364 is passed over silently and any other error is shown. Resume Next then
        ' continues with the statement after the one that failed.
        If Err.Number <> 364 Then MsgBox(CStr(Err.Number) & " " & Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ !!!")
        Resume Next
    End Sub

    Private Sub CalcMonths(ByRef Mons As Single, ByVal Wdates() As Date)
        Mons = 0
        ' The keys come from the current Rslt0 row (fields 0 and 1), so this only works while
        ' PrtData has Rslt0 positioned on an employee.
        Rslt1.Open("Select Dapenerg,Denerg From ErgEnerg Where Dtype=0 And Left(Dapenerg,4)='2020' And Ccode='" & Replace(Rslt0(0).Value & "", "'", "''") & "' And Ecode='" & Replace(Rslt0(1).Value & "", "'", "''") & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
        If Rslt1.RecordCount > 0 Then
            Do
                ' Dates are held as yyyymmdd text and rebuilt as day/month/year before CDate
                ' parses them.
                Wdates(0) = CDate(Mid(Rslt1(0).Value, 7, 2) & "/" & Mid(Rslt1(0).Value, 5, 2) & "/" & Mid(Rslt1(0).Value, 1, 4))
                Wdates(1) = CDate(Mid(Rslt1(1).Value, 7, 2) & "/" & Mid(Rslt1(1).Value, 5, 2) & "/" & Mid(Rslt1(1).Value, 1, 4))
                ' Each period adds its length in days divided by 30.5, and an employee with no
                ' rows keeps 0. For example, a 61-day period adds 2.00, and two such periods give
                ' 4.00.
                Mons = Mons + ((Wdates(1) - Wdates(0)).Days / 30.5)
                Rslt1.MoveNext()
            Loop Until Rslt1.EOF
        End If
        Rslt1.Close()
    End Sub

    Private Sub CalcAdXen_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        If WindowState = System.Windows.Forms.FormWindowState.Minimized Then Exit Sub
        ' Only a return from the F3 search with Ccode active takes the chosen code from Gcode(0).
        ' A blank choice leaves the current text in place.
        If KeyPr = Keys.F3 Then
            If Microsoft.VisualBasic.Left(ActiveControl.Name, 5) = "Ccode" Then
                If Trim(Gcode(0)) <> "" Then Ccode.Text = Trim(Gcode(0))
                Ccode.Focus()
            End If
        End If
    End Sub
End Class
