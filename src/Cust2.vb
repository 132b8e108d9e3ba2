' Builds a report of per-employee differences in two summed amounts between two months of one
' year. It can be limited to a range of company codes and to an optional code pattern. Leaving a
' code box either looks up the company name or pads the pattern with stars. PrtData loads the
' joined rows into the form-level recordset and walks them grouped by their first two fields,
' adding the first month's sums and subtracting the second month's. PrtOne prints each group whose
' differences are not both zero. F3 opens a company search, and Activated reads its result back,
' using KeyPr to know the search was asked for.
Option Strict Off
Option Explicit On
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Public Class Cust2
	Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Shared by PrtData and PrtOne; PrtOne moves this cursor, so it is called only while PrtData
    ''' has the recordset open.
    ''' </summary>
    Dim Rslt As New ADODB.Recordset
	''' <summary>
	''' Last unmodified key handled by KeyDown; Activated treats F3 as a return from the company
	''' search and 0 as the first activation.
	''' </summary>
	Dim KeyPr As Short
	''' <summary>
	''' Filled by CountCtrls in Load and passed to Lbmodule for Enter, Down and Up navigation.
	''' </summary>
	Dim FldCnt As Short
    Private Sub Ccode_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ccode.Enter
        Dim Index As Short = Ccode.GetIndex(eventSender)
        ' Only the pattern box selects its whole text on entry.
        If Index = 2 Then
            Ccode(2).SelectionStart = 0
            Ccode(2).SelectionLength = Ccode(2).MaxLength
        End If
    End Sub

    Private Sub Ccode_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ccode.Leave
        Dim Index As Short = Ccode.GetIndex(eventSender)
        Dim Rdso As New ADODB.Recordset
        Select Case Index
            Case 0, 1
                ' An empty code clears its name and skips the lookup.
                If Trim(Ccode(Index).Text) = "" Then
                    Cepon(Index).Text = ""
                    Exit Sub
                End If
                ' Quotes are doubled so a code containing an apostrophe stays inside the SQL
                ' literal.
                Rdso.Open("Select Cepon From Company Where " & "Ccode='" & Replace(Trim(Ccode(Index).Text), "'", "''") & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
                If Rdso.RecordCount > 0 Then
                    Cepon(Index).Text = Rdso.Fields(0).Value
                Else
                    ' An unknown code is wiped together with its name.
                    Ccode(Index).Text = ""
                    Cepon(Index).Text = ""
                End If
                Rdso.Close()
                Rdso = Nothing
            Case 2
                ' Pads the pattern to ten characters with stars, e.g. "AB" becomes "AB********";
                ' PrtData treats ten stars as no pattern at all.
                Ccode(2).Text = Trim(Ccode(2).Text)
                Ccode(2).Text = Ccode(2).Text & New String("*", (10 - Len(Ccode(2).Text)))
        End Select
    End Sub

    Private Sub Etos_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Etos.Enter
        Etos.SelectionStart = 0
        Etos.SelectionLength = Etos.MaxLength
    End Sub

    Private Sub Etos_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Etos.Leave
        FixNumTxt(Etos, 0, False)
        ' A year shorter than four characters after FixNumTxt falls back to the year of Sdate.
        If Len(Trim(Etos.Text)) < 4 Then Etos.Text = Year(Sdate)
    End Sub

    Private Sub Mon_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Mon.Enter
        Dim Index As Short = Mon.GetIndex(eventSender)
        Mon(Index).SelectionStart = 0
        Mon(Index).SelectionLength = Mon(Index).MaxLength
    End Sub

    Private Sub Mon_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Mon.Leave
        Dim Index As Short = Mon.GetIndex(eventSender)
        FixNumTxt(Mon(Index), 0, False)
        ' A month of 0 or above 12 falls back to the month of Sdate.
        If Val(Mon(Index).Text) = 0 Or Val(Mon(Index).Text) > 12 Then Mon(Index).Text = Month(Sdate)
    End Sub

    Private Sub Cust2_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Load sets this global to False, so it is False while the form is open and True again
        ' once it closes.
        CompSel = True
        Rslt = Nothing
    End Sub

    Private Sub Exodos()
        Close()
    End Sub

    Private Sub Find_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Find.Click
        ' Index comes from the fifth character of the control name, e.g. "Find1" gives 1. The code
        ' box is focused first because the F3 branch acts only when Ccode(0) or Ccode(1) is
        ' active.
        Dim index As Short = CShort(Mid(eventSender.name, 5, 1))
        If index <= 1 Then Ccode(index).Focus()
        Cust2_KeyDown(Me, New System.Windows.Forms.KeyEventArgs(Windows.Forms.Keys.F3))
    End Sub

    Private Sub Cust2_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
        Dim Buf As String
        If WindowState = System.Windows.Forms.FormWindowState.Minimized Then Exit Sub
        ' After F3 the search form was shown, so reactivation copies the Gcode(0) result into the
        ' active code box and runs its Leave logic to fill the name.
        If KeyPr = System.Windows.Forms.Keys.F3 Then
            Buf = Strings.Left(ActiveControl.Name, 5)
            If Buf <> "Ccode" Then Exit Sub
            If Trim(Gcode(0)) <> "" Then
                Ccode(Ccode.GetIndex(ActiveControl)).Text = Trim(Gcode(0))
                Ccode_Leave(Ccode(Ccode.GetIndex(ActiveControl)), New System.EventArgs())
            End If
            ' Focus advances from the start code to the end code, and from the end code to the
            ' pattern.
            If Ccode.GetIndex(ActiveControl) = 0 Then Ccode(1).Focus() Else Ccode(2).Focus()
        End If
        ' KeyPr is 0 on first activation and after printing, which puts focus on the first code
        ' box.
        If KeyPr = 0 Then Ccode(0).Focus()
    End Sub

    Private Sub ForAll_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' A click on any control not named Find and not a Button reactivates the form, which runs
        ' Activated.
        If Strings.Left(sender.Name, 4) <> "Find" And Not (TypeOf sender Is System.Windows.Forms.Button) Then Activate()
    End Sub

    Private Sub Frm_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Click
        Activate()
    End Sub

    Private Sub Cust2_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim controls As New List(Of Control)()
        ' Walks the tab order from the form itself to collect every focusable control, so each one
        ' gets the shared click handler.
        Dim nextControl As Control = Me.GetNextControl(Me, True)
        controls.Add(nextControl)
        While Not nextControl Is Nothing
            nextControl = Me.GetNextControl(nextControl, True)
            If Not nextControl Is Nothing Then
                controls.Add(nextControl)
            End If
        End While
        For Each ctl As Control In controls
            AddHandler ctl.Click, AddressOf ForAll_Click
        Next
        Top = VB6.TwipsToPixelsY(150)
        Left = VB6.TwipsToPixelsX(160)
        KeyPr = 0
        CompSel = False
        ' Hides the second toolbar item; Tools_ButtonClick still maps index 1 to printing.
        Tools.Items.Item(1).Visible = False
        LoadPrtImages(Me, 0, ImgLst, Tools)
        FixColors(Me)
        CountCtrls(Me, FldCnt)
        Etos.Text = Year(Sdate)
        Mon(0).Text = Month(Sdate)
        Mon(1).Text = Month(Sdate)
        ' The default pattern is all stars, which PrtData reads as no pattern filter.
        Ccode(2).Text = New String("*", Ccode(2).MaxLength)
        ' A preselected company Scomp fills both ends of the range and looks up both names.
        If Scomp <> "" Then
            Ccode(0).Text = Scomp
            Ccode_Leave(Ccode(0), New System.EventArgs())
            Ccode(1).Text = Scomp
            Ccode_Leave(Ccode(1), New System.EventArgs())
        End If
    End Sub

    Private Sub Cust2_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        ' Modifier flags sit above the low 16 bits of KeyData, so this is nonzero whenever Shift,
        ' Ctrl or Alt is held, and only plain keys are handled.
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        Dim Buf As String
        If Shift = 0 Then
            Select Case KeyCode
                Case System.Windows.Forms.Keys.Enter, System.Windows.Forms.Keys.Down
                    eventArgs.Handled = True
                    Lbmodule.KeyDown(Me, FldCnt, ActiveControl.TabIndex, True)
                    ' Zeroed so that KeyPr does not record navigation keys.
                    KeyCode = 0
                Case System.Windows.Forms.Keys.Up
                    eventArgs.Handled = True
                    Lbmodule.KeyUp(Me, FldCnt, ActiveControl.TabIndex, True)
                    KeyCode = 0
                Case System.Windows.Forms.Keys.Escape
                    eventArgs.Handled = True
                    Exodos()
                Case System.Windows.Forms.Keys.F3
                    eventArgs.Handled = True
                    Buf = Strings.Left(ActiveControl.Name, 5)
                    If Buf = "Ccode" Then
                        If Ccode.GetIndex(ActiveControl) <= 1 Then
                            LbCompSrch.MdiParent = Main
                            LbCompSrch.Show()
                        End If
                    End If
                Case System.Windows.Forms.Keys.F10
                    eventArgs.Handled = True
                    PrtData()
                    KeyCode = 0
            End Select
        End If
        ' A stored F3 is what Activated checks when the search form hands focus back.
        KeyPr = KeyCode
    End Sub

    Private Sub Tools_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button1.Click, Button2.Click, Button3.Click
        Dim Button As System.Windows.Forms.ToolStripItem = CType(eventSender, System.Windows.Forms.ToolStripItem)
        ' Position of the clicked item within its tool strip selects the action.
        Select Case Button.Owner.Items.IndexOf(Button)
            Case 0, 1 'Screen,  Printer
                PrtData()
            Case 2 '(Exit)
                Exodos()
        End Select
    End Sub

    Private Sub PrtData()
        Dim Prt As New Lbprint
        Dim Mcode(2) As String
        Dim Scode, Acode, Sql As String
        Dim Apod(1), Pliroma(1), AllMon As Integer
        Dim iret, I, Spac As Integer
        Dim Other As Integer
        KeyPr = 0
        Scode = "" : Acode = ""
        I = 0
        Spac = 0
        Mcode(0) = Ccode(0).Text
        Mcode(1) = Ccode(1).Text
        Mcode(2) = Ccode(2).Text
        FixOria(Mcode(0), Mcode(1), Mcode(2), 10)
        Sql = "Select Kins.*,Eepon,Eonoma,Cepon From " & "(Kins Inner Join Ergaz On Kins.Ccode=Ergaz.Ccode " & "And Kins.Ecode=Ergaz.Ecode) Inner Join Company On " & "Kins.Ccode=Company.Ccode Where " & "Ketos=" & Val(Etos.Text) & " And " & "(Kmonth=" & Val(Mon(0).Text) & " Or Kmonth=" & Val(Mon(1).Text) & ") And Kapod In (0,6) "
        ' A code filter is added only when either range bound is filled or the pattern is not the
        ' default ten stars.
        If Mcode(0) <> "" Or Mcode(1) <> "" Or (Mcode(2) <> "" And (Mcode(2) <> New String("*", 10))) Then
            Sql = Sql & " And Kins.Ccode>='" & Replace(Trim(Mcode(0)), "'", "''") & "' And Kins.Ccode<='" & Replace(Trim(Mcode(1)), "'", "''") & "'"
            If Mcode(2) <> "" And (Mcode(2) <> New String("*", 10)) Then Sql = Sql & " And Kins.Ccode Like '" & Replace(Trim(Mcode(2)), "'", "''") & "'"
        End If
        Sql = Sql & " Order By Kins.Ccode,Kins.Ecode," & "Ketos,Kmonth,Kapod"
        Rslt.Open(Sql, MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
        If Rslt.RecordCount > 0 Then
            Rslt.MoveFirst()
            Prt.MdiParent = Main
            Prt.Show()
            Prt.InitTitles("", "")
            Do
                ' An empty Scode on the first record forces initialisation. A change in the first
                ' field closes both groups: the previous employee is printed, then a blank
                ' separator line.
                If Scode <> Rslt.Fields(0).Value Or (Scode = "") Then
                    If Scode <> "" Then
                        PrtOne(Prt, I, Spac)
                        Prt.PutLine(New String(" "c, 112) & "1#   ", "")
                    End If
                    Scode = Rslt.Fields(0).Value
                    Acode = Rslt.Fields(1).Value
                    I = 0
                    Spac = 0
                End If
                ' Within the same first-field group, a change in the second field prints the group
                ' that just finished.
                If Acode <> Rslt.Fields(1).Value Then
                    PrtOne(Prt, I, Spac)
                    Acode = Rslt.Fields(1).Value
                    I = 0
                    Spac = 0
                End If
                ' Rows whose fourth field equals the first month add and all others subtract,
                ' giving first month minus second. For example, 250000 then 240000 gives I =
                ' 10000. If both months are equal, every row adds.
                If Rslt.Fields(3).Value = Val(Mon(0).Text) Then
                    CalcAdoSums(Rslt, False, Apod(0), AllMon, Pliroma(0), iret, iret, iret, Other)
                    I = I + Apod(0)
                    Spac = Spac + Pliroma(0)
                Else
                    CalcAdoSums(Rslt, False, Apod(1), AllMon, Pliroma(1), iret, iret, iret, Other)
                    I = I - Apod(1)
                    Spac = Spac - Pliroma(1)
                End If
                Rslt.MoveNext()
                If Rslt.EOF Then Exit Do
            Loop
            ' The loop exits at EOF with the last group unprinted; PrtOne handles EOF by moving to
            ' the last record.
            PrtOne(Prt, I, Spac)
            Prt.FixTitles("Διαφορές Μικτών-Καθαρών Αποδοχών " & Etos.Text & "/" & Trim(Mon(0).Text) & "-" & Trim(Mon(1).Text), 0, False)
            Prt.FixTitles("Επώνυμο                       |Ονομα          | Διαφ.Μικτά|Διαφ.Καθαρά|Εταιρεία                                |", 1, True)
            Prt.Initprint(112, 2, 0, 0, True, True, False, "", "Example Company", "")
            Prt.PictPages()
        Else
            ' No matching rows shows message 18 and no report.
            ErrMess(18, "", "", 0)
        End If
        Rslt.Close()
    End Sub

    Private Sub PrtOne(ByRef Prt As Lbprint, ByRef Apods As Integer, ByRef Plhrs As Integer)
        ' Steps back to the last record of the finished group to read its names. The MoveNext at
        ' the end returns the cursor to where the caller was.
        If Rslt.EOF Then
            Rslt.MoveLast()
        Else
            Rslt.MovePrevious()
        End If
        ' Groups whose differences are both zero are not printed.
        If Apods <> 0 Or Plhrs <> 0 Then
            ' The last three fields are Eepon, Eonoma and Cepon from the select list, padded to 31
            ' and 16 columns to match the header.
            Dim Prnl As String = Rslt.Fields(Rslt.Fields.Count - 3).Value & New String(" "c, 31 - Len(Rslt.Fields(Rslt.Fields.Count - 3).Value)) & Rslt.Fields(Rslt.Fields.Count - 2).Value & New String(" "c, 16 - Len(Rslt.Fields(Rslt.Fields.Count - 2).Value))
            ' Amounts are in hundredths and printed without sign, e.g. -123456 gives "1,234.56"
            ' right-aligned in 11 columns. Text longer than 11 becomes eleven stars.
            Dim Card As String = Format(Math.Abs(Apods) / 100, "####,##0.00")
            If Len(Card) > 11 Then Card = New String("*", 11)
            Card = New String(" "c, 11 - Len(Card)) & Card
            Prnl = Prnl & Card & " "
            Card = Format(Math.Abs(Plhrs) / 100, "####,##0.00")
            If Len(Card) > 11 Then Card = New String("*", 11)
            Card = New String(" "c, 11 - Len(Card)) & Card
            Prnl = Prnl & Card & " "
            ' Company name is padded to 41 columns, the width of its header column.
            Prnl = Prnl & Rslt.Fields(Rslt.Fields.Count - 1).Value & New String(" "c, 41 - Len(Rslt.Fields(Rslt.Fields.Count - 1).Value))
            Prt.PutLine(Prnl & "1    ", "")
        End If
        Rslt.MoveNext()
    End Sub
End Class
