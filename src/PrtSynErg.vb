' Prints or exports, for one company and month, the pay figures of employees who are active on the
' working date Sdate and have an ErgEnerg entry of type 1 in that month. The user picks a company,
' a branch (or all branches through Fash), an employee code range and a ten-character code
' pattern. Leaving each field looks up and shows its name, or clears an unknown code. PrtData,
' SendData and CreateXml each rebuild the same employee filter into the shared Sql and open it on
' the shared RstRslt, and CalcKins sums each employee's pay while RstRslt sits on that employee's
' row. KeyPr links KeyDown to Activated, so a code picked in a search window is taken up when this
' form is activated again.
Option Strict Off
Option Explicit On

Imports ADODB
Imports VB = Microsoft.VisualBasic
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Public Class PrtSynErg
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Shared by the list, print, send and XML paths, and read at its current row by CalcKins and
    ''' WrtOne. Each path opens and closes it itself, so only one of them may hold it open at a
    ''' time.
    ''' </summary>
    Dim RstRslt As ADODB.Recordset = New ADODB.Recordset
    Dim Sql As String
    ''' <summary>
    ''' Last key code left by KeyDown and read by Activated. F3 means a search window was opened and
    ''' its pick should be taken; 0 sends focus to Ccode; -1 and F4 leave focus where it is.
    ''' </summary>
    Dim KeyPr As Short
    ''' <summary>
    ''' Filled by CountCtrls at load and passed to the Lbmodule navigation calls.
    ''' </summary>
    Dim FldCnt As Short
    Dim KeysEnable As Boolean
    Dim SendEpil As Byte
    ''' <summary>
    ''' Per-employee amounts reset and filled by CalcKins and stored in hundredths. PrtData and
    ''' WrtOne divide them by 100 before formatting, so 123456 prints as 1,234.56.
    ''' </summary>
    Dim Sapod As Long
    Dim Sforol As Long
    Dim Splhr As Long
    Dim SergPlhr As Long
    Dim TaktFnd As Boolean
    ''' <summary>
    ''' Pay record reused for every employee: Initialize runs once per print or export, and CalcKins
    ''' sets the key fields before each load.
    ''' </summary>
    Dim Prtkin As Lbprog.Kinrec
    ''' <summary>
    ''' Low bound, high bound and pattern of the employee code range, as used by CreateXml.
    ''' </summary>
    Dim E(2) As String
    Dim RowNo As Long
    ''' <summary>
    ''' Doubles single quotes so a value stays a single SQL string literal; for example ab'c becomes
    ''' ab''c. Every user value placed in the queries below passes through it.
    ''' </summary>
    Private Function SqlText(ByVal Value As String) As String
        Return Replace(Value, "'", "''")
    End Function
    ''' <summary>
    ''' Shows the calendar dialog, copies the chosen date from Lbprog.Wdate into the season start
    ''' box, then moves on to the company field.
    ''' </summary>
    Private Sub Cal_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Cal.Click
        Lbcalendar.ShowDialog()
        Fepan.Text = Lbprog.Wdate
        Ccode.Focus()
    End Sub
    Private Sub Fepan_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Fepan.Enter
        Fepan.SelectionStart = 0
        Fepan.SelectionLength = Fepan.MaxLength
    End Sub
    ''' <summary>
    ''' A blank value stays blank. A nonblank value that FixDate rejects is cleared; otherwise
    ''' Wdate, as FixDate leaves it, is written back.
    ''' </summary>
    Private Sub Fepan_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Fepan.Leave
        Dim Wdate As String

        Wdate = Trim(Fepan.Text)
        If Wdate <> "" And FixDate(Wdate) = False Then
            Wdate = ""
        End If
        Fepan.Text = Wdate
    End Sub
    Private Sub Mon_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Mon.Enter
        Mon.SelectionStart = 0
        Mon.SelectionLength = Mon.MaxLength
    End Sub
    ''' <summary>
    ''' After FixNumTxt, a value of 0, a non-number or anything above 12 falls back to the month of
    ''' Sdate; typing 13, for example, gives that month. Every query later pads the month to two
    ''' digits.
    ''' </summary>
    Private Sub Mon_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Mon.Leave
        FixNumTxt(Mon, 0, False)
        If Val(Mon.Text) = 0 Or Val(Mon.Text) > 12 Then
            Mon.Text = VB.Month(Sdate)
        End If
    End Sub
    ''' <summary>
    ''' Shows the company name for the typed code; an unknown code clears both boxes.
    ''' </summary>
    Private Sub Ccode_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ccode.Leave
        ' A local recordset: a Leave can fire after FormClosing has set RstRslt to Nothing, and
        ' while the report's Lbprint is shown (it takes the focus), when PrtData holds RstRslt open.
        Dim RstRslt As New ADODB.Recordset

        If Trim(Ccode.Text) = "" Then
            Cepon.Text = ""
        Else
            RstRslt.Open("Select Cepon From Company Where Ccode='" & SqlText(Trim(Ccode.Text)) & "'", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
            If RstRslt.RecordCount > 0 Then
                Cepon.Text = RstRslt.Fields(0).Value
            Else
                Ccode.Text = ""
                Cepon.Text = ""
            End If
            RstRslt.Close()
        End If
    End Sub
    ''' <summary>
    ''' Fills the Lbscroll pick list with the name of each employee matching the send filter.
    ''' SendData reads the picks back from ScrStr by row position, so both queries must return the
    ''' same rows in the same order.
    ''' </summary>
    Private Sub Epilbut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Epilbut.Click
        Dim WPopStr, Templin As String
        Dim CurCol, CurRow As Short
        Dim Tmp(2) As String

        WPopStr = ""
        Tmp(0) = Ecode(0).Text
        Tmp(1) = Ecode(1).Text
        Tmp(2) = Ecode(2).Text
        Call FixOria(Tmp(0), Tmp(1), Tmp(2), 10)
        ' An employee counts as active on Sdate when a dates row has a start no later than Sdate
        ' and either no leave date, a leave date on or after Sdate, or an ApolTyp other than 2.
        ' The month test writes the year followed by Mon padded to two digits, so month 3 compares
        ' the first six characters of Dapenerg or Denerg with the year followed by 03.
        Sql = "Select Eepon,Eonoma From Ergaz Where Ergaz.EypalOrom<=2 And Ergaz.Eoikodom=0 And " & _
        "Exists (Select Ecode From ErgDates Where ((Ltrim(Dapol)='' Or Dapol>='" & Format$(Sdate, "yyyyMMdd") & "' Or ApolTyp<>2) And Dpros<='" & Format$(Sdate, "yyyyMMdd") & "') And " & _
        "ErgDates.Ccode=Ergaz.Ccode And ErgDates.Ecode=Ergaz.Ecode) And " & _
        "Exists (Select Ecode From ErgEnerg Where ((Left(Dapenerg,6)='" & VB.Year(Sdate) & New String("0", 2 - Len(Trim(Mon.Text))) & Trim$(Mon.Text) & "') Or " & _
        "(Left(Denerg,6)='" & VB.Year(Sdate) & New String("0", 2 - Len(Trim(Mon.Text))) & Trim$(Mon.Text) & "')) And ErgEnerg.Ccode=Ergaz.Ccode And " & _
        "ErgEnerg.Ecode=Ergaz.Ecode And Dtype=1)"
        Sql = Sql & "And Ccode='" & SqlText(Trim(Ccode.Text)) & "'"
        Sql = Sql & " And Ergaz.Ecode>='" & SqlText(Tmp(0)) & "' And Ergaz.Ecode<='" & SqlText(Tmp(1)) & "'"
        ' Ten asterisks is the untouched default and adds no pattern filter; any other pattern
        ' goes to Like trimmed.
        If Tmp(2) <> New String("*", 10) Then Sql = Sql & " And Ergaz.Ecode Like '" & SqlText(Trim(Tmp(2))) & "'"
        If Ycode.Text <> "" And Fash.SelectedIndex = 0 Then Sql = Sql & " And Ergaz.Eypo='" & SqlText(Trim(Ycode.Text)) & "'"
        Sql = Sql & " Order By Ergaz.Ccode,Ergaz.Eypo,Ergaz.Eepon,Ergaz.Eonoma"
        RstRslt.Open(Sql, MisCon, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockReadOnly)
        If RstRslt.RecordCount > 0 Then
            RstRslt.MoveFirst()
            Do While Not RstRslt.EOF
                WPopStr = WPopStr & Trim(RstRslt.Fields(0).Value) & " " & Trim(RstRslt.Fields(1).Value) & "|"
                RstRslt.MoveNext()
            Loop
        End If
        RstRslt.Close()

        If WPopStr <> "" Then
            Lbscroll.MdiParent = Main
            Lbscroll.Show()
            ' Centers the list inside the main window's client area.
            CurCol = ((MainClWid - Lbscroll.Width) / 2)
            CurRow = ((MainClHei - Lbscroll.Height) / 2)
            Lbscroll.InitScroll(CurCol, CurRow, "Επιλογή Εργαζομένων", WPopStr, True)
        End If
        ' Any nonzero value other than F3 keeps Activated from moving focus back
        ' to Ccode when the list window closes.
        KeyPr = System.Windows.Forms.Keys.F4
    End Sub
    Private Sub Fash_DropDown(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Fash.DropDown
        ' While the list is open, Up and Down stay with it and no longer move to another
        ' field.
        KeysEnable = False
    End Sub
    ''' <summary>
    ''' Choosing all branches (index 1) clears the branch. This matters because CreateXml filters on
    ''' any nonblank Ycode, whatever Fash says.
    ''' </summary>
    Private Sub Fash_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Fash.Leave
        KeysEnable = True
        If Fash.SelectedIndex = 1 Then
            Ycode.Text = ""
            Yaddr.Text = ""
        End If
    End Sub
    ''' <summary>
    ''' Only the pattern box selects all its text on entry, so typing replaces the asterisk padding.
    ''' </summary>
    Private Sub Ecode_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ecode.Enter
        Dim Index As Short = Ecode.GetIndex(eventSender)

        If Index = 2 Then
            Ecode(2).SelectionStart = 0
            Ecode(2).SelectionLength = Ecode(2).MaxLength
        End If
    End Sub
    ''' <summary>
    ''' Branch lookups are limited to the current company; an unknown branch clears both boxes.
    ''' </summary>
    Private Sub Ycode_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ycode.Leave
        Dim RstRslt As New ADODB.Recordset

        If Trim(Ycode.Text) = "" Then
            Yaddr.Text = ""
        Else
            RstRslt.Open("Select Yaddr From Ypo Where Ccode='" & SqlText(Trim(Ccode.Text)) & "' And Ycode='" & SqlText(Trim(Ycode.Text)) & "'", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
            If RstRslt.RecordCount > 0 Then
                Yaddr.Text = RstRslt.Fields(0).Value
            Else
                Ycode.Text = ""
                Yaddr.Text = ""
            End If
            RstRslt.Close()
        End If
    End Sub
    ''' <summary>
    ''' Boxes 0 and 1 hold the code range and look up the employee's name within the current
    ''' company; an unknown code clears the box. Box 2 holds the pattern and is padded back to ten
    ''' characters with asterisks, so AB becomes AB********.
    ''' </summary>
    Private Sub Ecode_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ecode.Leave
        Dim Index As Short = Ecode.GetIndex(eventSender)

        Dim RstRslt As New ADODB.Recordset

        Select Case Index
            Case 0, 1

                If Trim(Ecode(Index).Text) = "" Then
                    Eepon(Index).Text = ""
                Else
                    RstRslt.Open("Select Eepon,Eonoma From Ergaz Where Ccode='" & SqlText(Trim(Ccode.Text)) & "' And Ecode='" & SqlText(Trim(Ecode(Index).Text)) & "'", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
                    If RstRslt.RecordCount > 0 Then
                        Eepon(Index).Text = Trim(RstRslt.Fields(0).Value) & " " & Trim(RstRslt.Fields(1).Value)
                    Else
                        Ecode(Index).Text = ""
                        Eepon(Index).Text = ""
                    End If
                    RstRslt.Close()
                End If

            Case 2

                Ecode(2).Text = Trim(Ecode(2).Text)
                Ecode(2).Text = Ecode(2).Text & New String("*", 10 - Len(Ecode(2).Text))
        End Select
    End Sub
    ''' <summary>
    ''' Sets CompSel back to True (Load set it to False) and drops the shared recordset.
    ''' </summary>
    Private Sub PrtSynErg_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Lbprog.CompSel = True
        RstRslt = Nothing
    End Sub
    Private Sub Exodos()
        Me.Close()
    End Sub
    Private Sub Find_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Find.Click
        ' Each Find button carries its index as the fifth character of its name: 0 goes to the
        ' company, 1 to the branch, and 2 and 3 to the two range boxes. The simulated F3 then
        ' opens the search window for the field that now has focus.
        Dim Index As Short = CShort(VB.Mid(eventSender.name, 5, 1))

        If Index = 0 Then Ccode.Focus()
        If Index = 1 Then Ycode.Focus()
        If Index >= 2 Then Ecode(Index - 2).Focus()
        PrtSynErg_KeyDown(Me, New KeyEventArgs(Keys.F3))
    End Sub
    ''' <summary>
    ''' Runs each time the form regains activation, including when a search window closes.
    ''' </summary>
    Private Sub PrtSynErg_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
        Dim Index As Short
        Dim FindCtrl As Control

        If Me.WindowState = FormWindowState.Minimized Then Exit Sub
        ' The search windows leave their pick in Gcode. Slot 0 holds a company code. Slot 5 holds
        ' a company code in characters 1-10 and a branch code in 11-14. Slot 11 holds a company
        ' code followed by an employee code in 11-20. A branch or employee pick is taken only when
        ' its company part equals the current company.
        If KeyPr = System.Windows.Forms.Keys.F3 Then
            Select Case VB.Left(Me.ActiveControl.Name, 5)
                Case "Ccode"
                    If Trim(Gcode(0)) <> "" Then
                        Ccode.Text = Trim(Gcode(0))
                        Ccode_Leave(Ccode, New System.EventArgs())
                    End If

                    Ycode.Focus()

                Case "Ycode"
                    If Trim(VB.Left(Gcode(5), 10)) = Trim(Ccode.Text) Then
                        Ycode.Text = Trim(VB.Mid(Gcode(5), 11, 4))
                        Ycode_Leave(Ycode, New System.EventArgs())
                        Ecode(0).Focus()
                    End If

                Case "Ecode"
                    Index = Ecode.GetIndex(Me.ActiveControl)
                    If Trim(VB.Left(Gcode(11), 10)) = Trim(Ccode.Text) Then
                        Ecode(Index).Text = Trim(VB.Mid(Gcode(11), 11, 10))
                        Ecode_Leave(Ecode(Index), New System.EventArgs())
                        ' A pick for the low bound moves on to the high bound; a pick for the high
                        ' bound moves on to the pattern.
                        If Index = 0 Then
                            Ecode(1).Focus()
                        Else
                            Ecode(2).Focus()
                        End If
                    End If
            End Select
            KeyPr = -1 ' The pick is taken once, not again at a later activation.
        End If
        ' KeyPr is 0 after load, after Enter or arrow navigation, and after a print or send, so
        ' the next activation returns focus to the company field.
        If KeyPr = 0 Then Ccode.Focus()
    End Sub
    Private Sub ForAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Clicking any control other than the Find buttons and other buttons activates the form,
        ' bringing it to the front among the MDI children.
        If VB.Left(sender.Name, 4) <> "Find" And Not TypeOf sender Is Button Then Me.Activate()
    End Sub
    Private Sub Frm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Click
        Me.Activate()
    End Sub
    ''' <summary>
    ''' Collects the controls in tab order with GetNextControl and hooks ForAll_Click to each. It
    ''' then sets the defaults: every combo to its first entry, the month of Sdate, Ecode(2) filled
    ''' with asterisks, and the company from Scomp when one is set.
    ''' </summary>
    Private Sub PrtSynErg_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim ControlList As New List(Of Control)
        Dim CurControl As Control


        'add controls to a list
        CurControl = GetNextControl(Me, True)
        ControlList.Add(CurControl)
        Do While CurControl IsNot Nothing
            CurControl = GetNextControl(CurControl, True)
            If CurControl IsNot Nothing Then
                ControlList.Add(CurControl)
            End If
        Loop

        'loop through controls.
        For Each CurControl In ControlList
            AddHandler CurControl.Click, AddressOf ForAll_Click
        Next

        Me.Top = VB6.TwipsToPixelsY(150)
        Me.Left = VB6.TwipsToPixelsX(160)

        KeysEnable = True
        KeyPr = 0
        CompSel = False

        ScrStr = ""
        Fash.SelectedIndex = 0
        Fkat.SelectedIndex = 0
        Fexep.SelectedIndex = 0
        Fepox.SelectedIndex = 0

        LoadPrtImages(Me, 4, ImgLst, Tools)
        FixColors(Me)
        CountCtrls(Me, FldCnt)
        Mon.Text = VB.Month(Sdate)
        ' The pattern starts as asterisks filling MaxLength, which the queries read as no pattern
        ' filter when that length is 10.
        Ecode(2).Text = New String("*", Ecode(2).MaxLength)


        If Scomp <> "" Then
            Ccode.Text = Scomp
            Ccode_Leave(Ccode, New System.EventArgs())
        End If
    End Sub
    ''' <summary>
    ''' Acts only on keys pressed without Shift, Ctrl or Alt. KeyData carries those modifiers above
    ''' the low 16 bits, so dividing by &amp;H10000 gives 0 only for a plain key.
    ''' </summary>
    Private Sub PrtSynErg_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim ArrTyp As Short = eventArgs.KeyData \ &H10000

        If ArrTyp = 0 Then
            Select Case KeyCode

                Case System.Windows.Forms.Keys.Enter
                    eventArgs.Handled = True
                    ' Enter and Down move forward through the FldCnt fields from the current tab
                    ' index, and Up moves back. While a combo list is open, KeysEnable is False
                    ' and Up and Down are left to the list.
                    Lbmodule.KeyDown(Me, FldCnt, Me.ActiveControl.TabIndex, True)
                    KeyCode = 0

                Case System.Windows.Forms.Keys.Up
                    If KeysEnable Then
                        eventArgs.Handled = True
                        Lbmodule.KeyUp(Me, FldCnt, Me.ActiveControl.TabIndex, True)
                        KeyCode = 0
                    End If

                Case System.Windows.Forms.Keys.Down
                    If KeysEnable Then
                        eventArgs.Handled = True
                        Lbmodule.KeyDown(Me, FldCnt, Me.ActiveControl.TabIndex, True)
                        KeyCode = 0
                    End If

                Case System.Windows.Forms.Keys.Escape
                    eventArgs.Handled = True
                    Call Exodos()

                ' Opens the search window for the focused field; of the Ecode boxes, only the two
                ' range boxes have one. Activated takes the pick when this form is activated
                ' again.
                Case System.Windows.Forms.Keys.F3
                    eventArgs.Handled = True
                    If VB.Left(Me.ActiveControl.Name, 5) = "Ccode" Then
                        LbCompSrch.MdiParent = Main
                        LbCompSrch.Show()
                    End If

                    If VB.Left(Me.ActiveControl.Name, 5) = "Ycode" Then
                        YpoSrch.MdiParent = Main
                        YpoSrch.Show()
                    End If

                    If VB.Left(Me.ActiveControl.Name, 5) = "Ecode" Then
                        If Ecode.GetIndex(Me.ActiveControl) <= 1 Then
                            ErgSrch.MdiParent = Main
                            ErgSrch.Show()
                        End If
                    End If

                Case System.Windows.Forms.Keys.F6
                    eventArgs.Handled = True
                    If Epilbut.Enabled = True Then Call Epilbut_Click(Epilbut, New System.EventArgs())

                ' F10 prints for either Fash choice, after setting PopSelected to 1.
                Case System.Windows.Forms.Keys.F10
                    eventArgs.Handled = True
                    PopSelected = 1
                    PrtData()
                    KeyCode = 0

            End Select
        End If
        ' Handled navigation and print keys reset KeyCode to 0, so KeyPr ends at 0. Escape, F3 and
        ' F6 keep their code, and any other key is stored as pressed.
        KeyPr = KeyCode
    End Sub
    ''' <summary>
    ''' Builds EntRst from the employees ticked in the Epilbut list, then opens InterSynErg with the
    ''' company, month and Fash choice passed in Wcode, Wmon and Wfash.
    ''' </summary>
    Private Sub SendData()
        Dim Tmp(2) As String
        Dim Index As Short

        On Error GoTo AddError

        KeyPr = 0
        Tmp(0) = Ecode(0).Text
        Tmp(1) = Ecode(1).Text
        Tmp(2) = Ecode(2).Text
        Call FixOria(Tmp(0), Tmp(1), Tmp(2), 10)
        EntRst = ""

        ' With one branch and nothing ticked, no query runs and EntRst stays blank, so InterSynErg
        ' does not open. With all branches it opens even without picks.
        If ScrStr <> "" Or Fash.SelectedIndex = 1 Then

            Sql = "Select Ecode From Ergaz Where EypalOrom<=2 And Eoikodom=0 And " _
            & "Ccode='" & SqlText(Trim(Ccode.Text)) & "' And " _
            & "Ecode>='" & SqlText(Tmp(0)) & "' And " _
            & "Ecode<='" & SqlText(Tmp(1)) _
            & IIf(Fash.SelectedIndex = 0, "' And " _
            & "Eypo='" & SqlText(Trim(Ycode.Text)), "") & "' And " _
            & "Exists (Select Ccode From ErgDates Where ((Ltrim(Dapol)='' Or Dapol>='" & Format$(Sdate, "yyyyMMdd") & "' Or ApolTyp<>2) And Dpros<='" & Format$(Sdate, "yyyyMMdd") & "') And " _
            & "ErgDates.Ccode=Ergaz.Ccode And ErgDates.Ecode=Ergaz.Ecode) And " _
            & "Exists (Select Ecode From ErgEnerg Where ((Left(Dapenerg,6)='" & VB.Year(Sdate) & New String("0", 2 - Len(Trim(Mon.Text))) & Trim$(Mon.Text) & "') Or " _
            & "(Left(Denerg,6)='" & VB.Year(Sdate) & New String("0", 2 - Len(Trim(Mon.Text))) & Trim$(Mon.Text) & "')) And ErgEnerg.Ccode=Ergaz.Ccode And " _
            & "ErgEnerg.Ecode=Ergaz.Ecode And Dtype=1)"

            If Tmp(2) <> New String("*", 10) Then
                Sql = Sql & " And Ecode Like '" & SqlText(Trim(Tmp(2))) & "'"
            End If
            Sql = Sql & " Order By Ccode,Eypo,Eepon,Eonoma"

            RstRslt.Open(Sql, MisCon, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockReadOnly)

            If RstRslt.RecordCount > 0 Then
                RstRslt.MoveFirst()
                Index = 1
                EntRst = ""
                Do While Not RstRslt.EOF
                    ' ScrStr holds one character per list row, in list order, and a 1 marks a
                    ' pick. Each picked code is padded to ten characters, so A1 and B22 give A1,
                    ' eight spaces, B22, seven spaces.
                    If VB.Mid(ScrStr, Index, 1) = "1" Then
                        EntRst = EntRst & RstRslt.Fields(0).Value & New String(" ", 10 - Len(RstRslt.Fields(0).Value))
                    End If
                    Index = Index + 1
                    RstRslt.MoveNext()
                Loop
            Else
                ErrMess(18, "", "", 0)
            End If
            RstRslt.Close()
        End If

        Wfash = Fash.SelectedIndex
        Wcode = Ccode.Text
        Wmon = CByte(Val(Mon.Text))

        If Trim(EntRst) <> "" Or Fash.SelectedIndex = 1 Then
            InterSynErg.ShowDialog()
        End If

        ' Picks are used once; the next send needs a new pick from the list.
        ScrStr = ""
        On Error GoTo 0
        Exit Sub

' Error 364 passes silently and every other error is shown. In both cases execution resumes at the
' next statement, so the sub always runs to its end.
AddError:
        If Err.Number <> 364 Then
            MsgBox(Err.Number & " " & Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ !!!")
        End If
        Resume Next

    End Sub
    ''' <summary>
    ''' Prints through a new Lbprint window: one company header line at level 1, then one level 2
    ''' line per matching employee with amounts from CalcKins, then the titles and page layout.
    ''' </summary>
    Private Sub PrtData()
        Dim Afm As String
        Dim Poso As String
        Dim Tmp(2) As String
        Dim Index As Short
        Dim PrtRec As New Lbprint

        On Error GoTo RefError
        KeyPr = 0

        Prtkin.Initialize()

        Tmp(0) = Ecode(0).Text
        Tmp(1) = Ecode(1).Text
        Tmp(2) = Ecode(2).Text
        Call FixOria(Tmp(0), Tmp(1), Tmp(2), 10)

        Sql = "Select Ecode,Eepon,Eonoma From Ergaz Where EypalOrom<=2 And Eoikodom=0 And " _
        & "Ccode='" & SqlText(Trim(Ccode.Text)) & "' And " _
        & "Ecode>='" & SqlText(Tmp(0)) & "' And " _
        & "Ecode<='" & SqlText(Tmp(1)) _
        & IIf(Fash.SelectedIndex = 0, "' And " _
        & "Eypo='" & SqlText(Trim(Ycode.Text)), "") & "' And " _
        & "Exists (Select Ccode From ErgDates Where ((Ltrim(Dapol)='' Or Dapol>='" & Format$(Sdate, "yyyyMMdd") & "' Or ApolTyp<>2) And Dpros<='" & Format$(Sdate, "yyyyMMdd") & "') And " _
        & "ErgDates.Ccode=Ergaz.Ccode And ErgDates.Ecode=Ergaz.Ecode) And " _
        & "Exists (Select Ecode From ErgEnerg Where ((Left(Dapenerg,6)='" & VB.Year(Sdate) & New String("0", 2 - Len(Trim(Mon.Text))) & Trim$(Mon.Text) & "') Or " _
        & "(Left(Denerg,6)='" & VB.Year(Sdate) & New String("0", 2 - Len(Trim(Mon.Text))) & Trim$(Mon.Text) & "')) And ErgEnerg.Ccode=Ergaz.Ccode And " _
        & "ErgEnerg.Ecode=Ergaz.Ecode And Dtype=1)"

        If Tmp(2) <> New String("*", 10) Then
            Sql = Sql & " And Ecode Like '" & SqlText(Trim(Tmp(2))) & "'"
        End If
        Sql = Sql & " Order By Ccode,Eypo,Eepon,Eonoma"

        RstRslt.Open(Sql, MisCon, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockReadOnly)

        If RstRslt.RecordCount > 0 Then

            PrtRec.MdiParent = Main
            PrtRec.Show()


            PrtRec.InitTitles("LbCompDt  ErgDt", "Εταιρεία  Εργ/μενος ")
            ' The company name is padded to 41 characters before the level marker; the second
            ' argument is the line's key.
            PrtRec.PutLine(Cepon.Text & New String(" ", 41 - Len(Cepon.Text)) & "1^   ", Ccode.Text)
            RstRslt.MoveFirst()
            Do While Not RstRslt.EOF
                ' In this query the employee code is field 0.
                CalcKins(0)
                Afm = RstRslt.Fields(0).Value & New String(" ", 11 - Len(RstRslt.Fields(0).Value))
                Afm = Afm & RstRslt.Fields(1).Value & New String(" ", 31 - Len(RstRslt.Fields(1).Value))
                Afm = Afm & RstRslt.Fields(2).Value & New String(" ", 16 - Len(RstRslt.Fields(2).Value))
                ' Each amount is right-aligned in ten characters: Sapod 123456 formats as 1,234.56
                ' and gets two leading spaces.
                Poso = Format(Sapod / 100, "###,##0.00")
                Poso = New String(" ", 10 - Len(Poso)) & Poso
                Afm = Afm & Poso & " "
                Poso = Format(Splhr / 100, "###,##0.00")
                Poso = New String(" ", 10 - Len(Poso)) & Poso
                Afm = Afm & Poso & " "
                Poso = Format(SergPlhr / 100, "###,##0.00")
                Poso = New String(" ", 10 - Len(Poso)) & Poso
                Afm = Afm & Poso
                ' The key is the company code padded to 47, the company code again padded to 10,
                ' and the employee code padded to 10.
                PrtRec.PutLine(Afm & "2    ", Ccode.Text & New String(" ", 47 - Len(Ccode.Text)) & Ccode.Text & New String(" ", 10 - Len(Ccode.Text)) & RstRslt.Fields(0).Value & New String(" ", 10 - Len(RstRslt.Fields(0).Value)))
                RstRslt.MoveNext()
            Loop

            PrtRec.FixTitles("Οικονομικά Στοιχεία Εργαζομένων", 0, False)
            PrtRec.FixTitles("Εταιρεία                               |", 1, True)
            PrtRec.FixTitles("Κωδικός   |Επώνυμο                       |Ονομα          |    Μισθός|Πληρ. Εργ.|Πληρ. Συν.|", 2, True)
            PrtRec.Initprint(90, 3, 0, 0, True, True, False, "", "Example Ltd", "")
            PrtRec.PictPages()

        Else
            ErrMess(18, "", "", 0)
        End If
        RstRslt.Close()


        On Error GoTo 0
        Exit Sub

RefError:
        If Err.Number <> 364 Then
            MsgBox(Err.Number & " " & Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ !!!")
        End If
        Resume Next
    End Sub
    ''' <summary>
    ''' Fills Sapod, Splhr and SergPlhr for the employee on the current RstRslt row; FldNo is the
    ''' column holding the employee code. It loads and sums the month's pay record twice, with Kapod
    ''' 0 and then Kapod 6, and adds both passes into the net amounts.
    ''' </summary>
    Private Sub CalcKins(ByVal FldNo As Short)
        Dim FndRnb As Boolean

        Sapod = 0
        Splhr = 0
        SergPlhr = 0
        Sforol = 0
        FndRnb = False

        Prtkin.Ccode = Trim(Ccode.Text)
        Prtkin.Ecode = Trim(RstRslt.Fields(FldNo).Value)
        Prtkin.Ketos = VB.Year(Sdate)
        Prtkin.Kmonth = CByte(Val(Mon.Text))
        Prtkin.Kapod = 0

        Call LoadKinKin(Prtkin, False, False, True, True, False, False, False, False)
        Call CalcKinSums(Prtkin)

        ' Khmeres plus 100 times the six KdtAsth values, divided by 1000. For example, Khmeres
        ' 20000 with KdtAsth summing to 30 gives (20000 + 3000) / 1000 = 23.
        Dim hm1 As Single = CSng((Prtkin.Khmeres + (Prtkin.KdtAsth(0) + Prtkin.KdtAsth(1) + Prtkin.KdtAsth(2) + Prtkin.KdtAsth(3) + Prtkin.KdtAsth(4) + Prtkin.KdtAsth(5)) * 100) / 1000)

        If hm1 <> 0 Then
            FndRnb = True
            ' Below 25, gross pay is scaled up to 25: with hm1 at 23 and Prtkin.Sapod at 92000,
            ' Sapod becomes 92000 * 25 / 23 = 100000. From 25 up, it is added unchanged.
            If (hm1 < 25) Then
                Sapod = CLng(Sapod + Prtkin.Sapod * 25 / hm1)
            Else
                Sapod = Sapod + Prtkin.Sapod
            End If
        End If

        ' Sforol is the net base times (10000 - KposMon) / 10000, so Splhr gains the base times
        ' KposMon / 10000. With KposMon 2500 and a base of 80000, Sforol is 60000 and Splhr grows
        ' by 20000.
        Sforol = CLng((Prtkin.Sapod - Prtkin.Skrat + Prtkin.KergazXart + Prtkin.KergazOga + Prtkin.Kfmy(0) + Prtkin.Kfmy(1) + Prtkin.KeisfAll) * (10000 - Prtkin.KposMon) / 10000)
        SergPlhr = SergPlhr + Prtkin.Splhr + Prtkin.Kdaneio + Prtkin.Kprokat(0) + Prtkin.Kprokat(1) + Prtkin.Kprokat(2) + Prtkin.Kprokat(3) + Prtkin.KergazXart + Prtkin.KergazOga + Prtkin.Kfmy(0) + Prtkin.Kfmy(1) + Prtkin.KeisfAll - Sforol
        Splhr = Splhr + Prtkin.Sapod - Prtkin.Skrat + Prtkin.KergazXart + Prtkin.KergazOga + Prtkin.Kfmy(0) + Prtkin.Kfmy(1) + Prtkin.KeisfAll - Sforol

        Prtkin.Ccode = Trim(Ccode.Text)
        Prtkin.Ecode = Trim(RstRslt.Fields(FldNo).Value)
        Prtkin.Ketos = VB.Year(Sdate)
        Prtkin.Kmonth = CByte(Val(Mon.Text))
        ' The key fields are set again before the second load, which uses Kapod 6.
        Prtkin.Kapod = 6

        Call LoadKinKin(Prtkin, False, False, True, True, False, False, False, False)
        Call CalcKinSums(Prtkin)

        ' The second record adds to Sapod only when the first had no days (hm1 of 0). Here only
        ' Khmeres / 1000 counts, scaled to 25 the same way. Its net amounts are added in every
        ' case.
        If Prtkin.Khmeres <> 0 And Not FndRnb Then
            If (Prtkin.Khmeres / 1000 < 25) Then
                Sapod = CLng(Sapod + Prtkin.Sapod * 25 / (Prtkin.Khmeres / 1000))
            Else
                Sapod = Sapod + Prtkin.Sapod
            End If
        End If


        Sforol = CLng((Prtkin.Sapod - Prtkin.Skrat + Prtkin.KergazXart + Prtkin.KergazOga + Prtkin.Kfmy(0) + Prtkin.Kfmy(1) + Prtkin.KeisfAll) * (10000 - Prtkin.KposMon) / 10000)
        SergPlhr = SergPlhr + Prtkin.Splhr + Prtkin.Kdaneio + Prtkin.Kprokat(0) + Prtkin.Kprokat(1) + Prtkin.Kprokat(2) + Prtkin.Kprokat(3) + Prtkin.KergazXart + Prtkin.KergazOga + Prtkin.Kfmy(0) + Prtkin.Kfmy(1) + Prtkin.KeisfAll - Sforol
        Splhr = Splhr + Prtkin.Sapod - Prtkin.Skrat + Prtkin.KergazXart + Prtkin.KergazOga + Prtkin.Kfmy(0) + Prtkin.Kfmy(1) + Prtkin.KeisfAll - Sforol
    End Sub
    ''' <summary>
    ''' Button 0 prints, button 1 sends or exports, and button 2 closes the form.
    ''' </summary>
    Private Sub Tools_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button1.Click, Button2.Click, Button3.Click
        Dim Button As System.Windows.Forms.ToolStripItem = eventSender

        ' And binds before Or: nothing runs without a company, nor without a branch while one
        ' branch is chosen.
        If Trim(Ccode.Text) = "" Or Trim(Ycode.Text) = "" And Fash.SelectedIndex = 0 Then Exit Sub

        Select Case Button.Owner.Items.IndexOf(Button)
            Case 0
                ' The toolbar prints only when all branches are chosen.
                If Fash.SelectedIndex = 1 Then
                    PrtData()
                End If

            Case 1
                ' With all branches, a popup offers three choices: 3 cancels, 2 goes to SendData
                ' and 1 writes the XML file. With one branch, it always goes to SendData.
                SendEpil = 0
                If Fash.SelectedIndex = 1 Then
                    PopStr = "Δημιουργία Αρχείου|Ατομική Εισαγωγή|Εξοδος|"
                    LbPopUp.ShowDialog()
                    If PopSelected = 3 Then Exit Sub
                    SendEpil = PopSelected
                End If
                If Fash.SelectedIndex = 0 Or SendEpil = 2 Then
                    Call SendData()
                Else
                    Call CreateXml()
                End If

            Case 2
                Call Exodos()

        End Select
    End Sub
    ''' <summary>
    ''' Writes the company's XML file when GetFile accepts Scomp. It opens file number 1, writes the
    ''' header and root element, and lets WrtOne write one block per group of rows until the
    ''' recordset ends. It then closes the root and shows InterMazSynB.
    ''' </summary>
    Private Sub CreateXml()
        Dim Index As Short

        On Error GoTo PrintError

        E(0) = Ecode(0).Text
        E(1) = Ecode(1).Text
        E(2) = Ecode(2).Text
        Call FixOria(E(0), E(1), E(2), 10)
        RowNo = 0
        Prtkin.Initialize()

        ' The file name is the trimmed Scomp plus .xml, at the root of drive C.
        FlExtName = "C:\" & Trim(Scomp) & ".xml"
        If GetFile(Trim(Scomp), "") Then
            FileOpen(1, FlExtName, OpenMode.Output, OpenAccess.Write, OpenShare.LockWrite)
            Print(1, Chr(&HEF) & Chr(&HBB) & Chr(&HBF) & "<?xml version=""1.0"" encoding=""utf-8""?>")
            Print(1, "<SYNSB xmlns:xs=""http://www.w3.org/2001/XMLSchema"" xmlns=""http://www.yeka.gr/SYNB"">")

            ' Uses the same active-employee filter as the other paths, joined to Company and to
            ' the Ypo rows with Ymain 1 and Yenerg 1. Here the branch filter follows a nonblank
            ' Ycode rather than the Fash choice. Column 6 is the employee code that CalcKins
            ' reads.
            Sql = "Select Eafm,Ypo.Ypar,CikaCode,CikaPass,Company.Lmemo,Company.Yafm,Ergaz.Ecode,Eepon,Eonoma,Eamk,Cmemo,EtrapLog,Ypo.SepeCode,Ypo.OaedCode,EypalOrom,EtrapYpo From (Ergaz Inner Join Company On Ergaz.Ccode=Company.Ccode) Inner Join Ypo On Ergaz.Ccode=Ypo.Ccode Where Ymain=1 And Yenerg=1 And EypalOrom<=2 And Eoikodom=0 And Ergaz.Ccode='" & SqlText(Trim(Ccode.Text)) & "' And Ergaz.Ecode>='" & SqlText(E(0)) & "' And Ergaz.Ecode<='" & SqlText(E(1)) _
            & IIf(Trim(Ycode.Text) <> "", "' And Eypo='" & SqlText(Trim(Ycode.Text)), "") & "' And " _
                & "Exists (Select Ccode From ErgDates Where ((Ltrim(Dapol)='' Or Dapol>='" & Format$(Sdate, "yyyyMMdd") & "' Or ApolTyp<>2) And Dpros<='" & Format$(Sdate, "yyyyMMdd") & "') And " _
                & "ErgDates.Ccode=Ergaz.Ccode And ErgDates.Ecode=Ergaz.Ecode) And " _
                & "Exists (Select Ecode From ErgEnerg Where ((Left(Dapenerg,6)='" & VB.Year(Sdate) & New String("0", 2 - Len(Trim(Mon.Text))) & Trim$(Mon.Text) & "') Or " _
                & "(Left(Denerg,6)='" & VB.Year(Sdate) & New String("0", 2 - Len(Trim(Mon.Text))) & Trim$(Mon.Text) & "')) And ErgEnerg.Ccode=Ergaz.Ccode And " _
                & "ErgEnerg.Ecode=Ergaz.Ecode And Dtype=1)"

            If E(2) <> New String("*", 10) Then
                Sql = Sql & " And Ecode Like '" & SqlText(Trim(E(2))) & "'"
            End If
            Sql = Sql & " Order By Ergaz.Ccode,Eypo,Eepon,Eonoma"
            RstRslt.Open(Sql, MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)

            If RstRslt.RecordCount > 0 Then
                ' IkaCode, IkaPass and CodYeka come from the first row only. CodYeka is the
                ' numeric value of the second character of Lmemo.
                IkaCode = RstRslt.Fields(2).Value
                IkaPass = RstRslt.Fields(3).Value
                CodYeka = Val(VB.Mid(RstRslt.Fields(4).Value, 2, 1))
                ' Each WrtOne call moves past at least one row, so this loop ends at EOF.
                Do While Not RstRslt.EOF
                    WrtOne()
                Loop
            End If
            Print(1, "</SYNSB>")
            FileClose(1)
            RstRslt.Close()
            InterMazSynB.Show()
        End If
        Exit Sub

' Any error shows its text, closes the file and the recordset if it is open, and ends the export
' without showing InterMazSynB.
PrintError:
        MsgBox(Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
        FileClose(1)
        If RstRslt.State = ObjectStateEnum.adStateOpen Then RstRslt.Close()
        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' Writes one SYNB element for a run of consecutive rows that share the value in column 1, with
    ''' one ErgazomenoiSYNB child per employee numbered from 1. It leaves RstRslt on the first row
    ''' of the next run or at EOF. Header fields come from the run's first row and from the form's
    ''' boxes and combos.
    ''' </summary>
    Private Sub WrtOne()
        Dim Wstr, CurCcode As String
        Dim Index, Katastimata, Wrem As Long
        Dim Apolog As Boolean

        Index = 0
        CurCcode = RstRslt.Fields(1).Value

        Print(1, "<SYNB xmlns="""">")
        Print(1, "<f_aa_pararthmatos>" & Trim(RstRslt.Fields(1).Value) & "</f_aa_pararthmatos>")
        Print(1, "<f_rel_protocol></f_rel_protocol>")
        Print(1, "<f_rel_date></f_rel_date>")
        Print(1, "<f_ypiresia_sepe>" & Trim(RstRslt.Fields(12).Value) & "</f_ypiresia_sepe>")
        Print(1, "<f_ypiresia_oaed>" & Trim(RstRslt.Fields(13).Value) & "</f_ypiresia_oaed>")
        Print(1, "<f_comments></f_comments>")
        Print(1, "<f_month>" & Trim(Mon.Text) & "</f_month>")
        Print(1, "<f_year>" & VB.Year(Sdate) & "</f_year>")
        Print(1, "<f_category>" & Fkat.SelectedIndex & "</f_category>")
        ' Fexep index 0 writes an empty element; any other index writes one less, so index 2
        ' writes 1.
        Print(1, "<f_exception>" & IIf(Fexep.SelectedIndex <> 0, CStr(Fexep.SelectedIndex - 1), "") & "</f_exception>")
        Print(1, "<f_is_season>" & Fepox.SelectedIndex & "</f_is_season>")
        Print(1, "<f_season_start_date>" & Trim(Fepan.Text) & "</f_season_start_date>")
        Print(1, "<f_afm_proswpoy>" & Trim(RstRslt.Fields(5).Value) & "</f_afm_proswpoy>")

        Print(1, "<Ergazomenoi>")

        Do
            Index = Index + 1

            Print(1, "<ErgazomenoiSYNB>")
            ' Totals for this row's employee; column 6 holds the employee code.
            CalcKins(6)

            Print(1, "<f_aa>" & Index & "</f_aa>")
            Print(1, "<f_afm>" & VB.Left(RstRslt.Fields(0).Value, 9) & "</f_afm>")
            Print(1, "<f_amka>" & RstRslt.Fields(9).Value & "</f_amka>")
            Print(1, "<f_eponymo>" & ConvStrUtf(Trim(RstRslt.Fields(7).Value)) & "</f_eponymo>")
            Print(1, "<f_onoma>" & ConvStrUtf(Trim(RstRslt.Fields(8).Value)) & "</f_onoma>")
            Print(1, "<f_apodoxes>" & Format((Sapod / 100), "##,##0.00") & "</f_apodoxes>")
            Print(1, "<f_kathares_apodoxes>" & Format((Splhr / 100), "##,##0.00") & "</f_kathares_apodoxes>")
            Print(1, "<f_katabalomenes_apodoxes>" & Format((SergPlhr / 100), "##,##0.00") & "</f_katabalomenes_apodoxes>")
            ' Writes 1 when EypalOrom is 1, otherwise 0.
            Print(1, "<f_xaraktirismos>" & IIf(RstRslt.Fields(14).Value = 1, 1, 0) & "</f_xaraktirismos>")
            Print(1, "<f_bank>" & Trim(RstRslt.Fields(15).Value) & "</f_bank>")
            Print(1, "<f_bank_number>" & Trim(RstRslt.Fields(11).Value) & "</f_bank_number>")
            Print(1, "<f_comments></f_comments>")
            Print(1, "</ErgazomenoiSYNB>")
            RstRslt.MoveNext()

            ' The run ends at EOF or when column 1 changes. Rows with the same value that are not
            ' adjacent start a new SYNB element.
            If RstRslt.EOF Then Exit Do
            If Not CurCcode = RstRslt.Fields(1).Value Then Exit Do
            Apolog = False

        Loop

        Print(1, "</Ergazomenoi>")
        Print(1, "</SYNB>")
    End Sub
End Class
