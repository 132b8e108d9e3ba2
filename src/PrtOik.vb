' Collects company, project and worker code ranges, with a year and month, and prints one of four
' reports chosen by the shared Oiksel value. In rows 0 and 1, each code box is looked up in the
' database when the focus leaves it. A found code fills its description box and an unknown code is
' cleared. Row 2 is a wildcard mask padded with stars. FixAll runs after each code change and
' allows project and worker input only for a single company. F3 opens a search form and leaves
' Keypr at F3, so the Activated handler copies the picked code from Gcode when the form regains
' focus. F10 or a toolbar button calls PrtData, which copies the three rows into C, P and E and
' passes them to the report routine for Oiksel.
Option Strict Off
Option Explicit On
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Partial Public Class PrtOik
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Recordset used by PrtEyret. PrtEyret closes it on success and in its error handler, and
    ''' FormClosing drops it.
    ''' </summary>
    Private RstRslt As New ADODB.Recordset
    ''' <summary>
    ''' Last key code seen by PrtOik_KeyDown, or 0 after Enter, Up, Down, F10 and printing.
    ''' PrtOik_Activated reads it: F3 means a search pick is waiting and 0 sends the focus to the
    ''' first company box.
    ''' </summary>
    Private Keypr As Short
    ''' <summary>
    ''' Passed to CountCtrls in Load and then to every Lbmodule navigation call. Nothing else in
    ''' this form assigns it.
    ''' </summary>
    Private FldCnt As Short
    ''' <summary>
    ''' Gates Up and Down navigation. In this form it is only ever set to True, in Load and after
    ''' Enter.
    ''' </summary>
    Dim KeysEnable As Boolean
    ''' <summary>
    ''' C, P and E hold the from, to and mask values of the company, project and worker rows.
    ''' PrtData fills them after LbEktyp.FixOria, and the report routines and PrtEyret read them.
    ''' </summary>
    Dim C(2), P(2), E(2) As String
    ''' <summary>
    ''' Makes the form an MDI child of Main and shows Main so the child has a visible container.
    ''' </summary>
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.MdiParent = Main
        Main.Show()
    End Sub
    Private Sub Ecode_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ecode.Leave
        ' Element 0 of each code array is the lower bound, element 1 the upper bound and element 2
        ' the wildcard mask.
        Dim Index As Short = Ecode.GetIndex(eventSender)
        ' A local recordset, as in Ccode_Leave: a Leave can still fire while the form closes, when
        ' FormClosing has set RstRslt to Nothing, and while a report's Lbprint is shown (it takes
        ' the focus), when PrtData holds RstRslt open.
        Dim RstRslt As New ADODB.Recordset
        Select Case Index
            Case 0, 1
                If Trim(Ecode(Index).Text) = "" Then
                    Eepon(Index).Text = ""
                    Exit Sub
                End If
                ' A worker is looked up under the company in the same row, so the worker code is
                ' only valid together with Ccode(Index). Single quotes are doubled so they stay
                ' inside the SQL literal.
                RstRslt.Open("Select Eepon,Eonoma From Ergaz Where Ccode='" & Replace(Trim(Ccode(Index).Text), "'", "''") & "' And Ecode='" & Replace(Trim(Ecode(Index).Text), "'", "''") & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
                If RstRslt.RecordCount > 0 Then
                    Eepon(Index).Text = Trim(RstRslt.Fields(0).Value) & " " & Trim(RstRslt.Fields(1).Value)
                Else
                    ' Clearing an unmatched code keeps only codes that exist in Ergaz in the bound
                    ' boxes.
                    Ecode(Index).Text = ""
                    Eepon(Index).Text = ""
                End If
                RstRslt.Close()
            Case 2
                Ecode(2).Text = Trim(Ecode(2).Text)
                ' Pads the mask with stars to 10 characters, so "A1" becomes "A1********".
                ' PrtEyret compares against exactly ten stars to decide whether to filter.
                Ecode(2).Text = Ecode(2).Text & New String("*", 10 - Len(Ecode(2).Text))
        End Select
        ' An empty bound in rows 0 and 1 returns before this call, unlike Ccode_Leave, which uses
        ' Exit Select.
        FixAll()
    End Sub
    Private Sub Ecode_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ecode.Enter
        Dim Index As Short = Ecode.GetIndex(eventSender)
        ' Only the mask box selects all its text on entry, so typing replaces the stars at once.
        If Index <> 2 Then Exit Sub
        Ecode(2).SelectionStart = 0
        Ecode(2).SelectionLength = Ecode(2).MaxLength
    End Sub

    Private Sub Ccode_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ccode.Enter
        Dim Index As Short = Ccode.GetIndex(eventSender)
        If Index <> 2 Then Exit Sub
        Ccode(2).SelectionStart = 0
        Ccode(2).SelectionLength = Ccode(2).MaxLength
    End Sub
    Private Sub PrtOik_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' CompSel is set True here and False in Load. Other code shares this flag.
        CompSel = True
        Me.RstRslt = Nothing
    End Sub
    Private Sub Pcode_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Pcode.Enter
        Dim Index As Short = Pcode.GetIndex(eventSender)
        If Index <> 2 Then Exit Sub
        Pcode(2).SelectionStart = 0
        Pcode(2).SelectionLength = Pcode(2).MaxLength
    End Sub
    Private Sub Ccode_Leave(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles Ccode.Leave
        Dim RstRslt As New ADODB.Recordset
        Dim Index As Short = Ccode.GetIndex(eventSender)
        Select Case Index
            Case 0, 1
                If Trim(Ccode(Index).Text) = "" Then
                    Cepon(Index).Text = ""
                    ' Exit Select, not Exit Sub, so FixAll still runs and clears the project and
                    ' worker rows when a company bound is emptied.
                    Exit Select
                End If
                RstRslt.Open("Select Cepon From Company Where Ccode='" & Replace(Trim(Ccode(Index).Text), "'", "''") & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
                ' In this single-line If, both statements after Else belong to the Else branch, so
                ' a missing company clears the code and its name.
                If RstRslt.RecordCount > 0 Then Cepon(Index).Text = RstRslt.Fields(0).Value Else Ccode(Index).Text = "" : Cepon(Index).Text = ""
                RstRslt.Close()
            Case 2
                Ccode(2).Text = Trim(Ccode(2).Text)
                Ccode(2).Text = Ccode(2).Text & New String("*", 10 - Len(Ccode(2).Text))
        End Select
        FixAll()
        RstRslt = Nothing
    End Sub
    Private Sub Pcode_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Pcode.Leave
        Dim Index As Short = Pcode.GetIndex(eventSender)
        Dim RstRslt As New ADODB.Recordset
        Select Case Index
            Case 0, 1
                If Trim(Pcode(Index).Text) = "" Then
                    Pper(Index).Text = ""
                    Exit Sub
                End If
                ' A project is looked up under the company in the same row. A project code typed
                ' before its company is therefore rejected.
                RstRslt.Open("Select Pper From Project Where Ccode='" & Replace(Trim(Ccode(Index).Text), "'", "''") & "' And Pcode='" & Replace(Trim(Pcode(Index).Text), "'", "''") & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
                If RstRslt.RecordCount > 0 Then
                    Pper(Index).Text = RstRslt.Fields(0).Value
                Else
                    Pcode(Index).Text = ""
                    Pper(Index).Text = ""
                End If
                RstRslt.Close()
            Case 2
                Pcode(2).Text = Trim(Pcode(2).Text)
                Pcode(2).Text = Pcode(2).Text & New String("*", 10 - Len(Pcode(2).Text))
        End Select
        FixAll()
    End Sub
    Private Sub Exodos()
        Me.Close()
    End Sub


    Private Sub Find_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Find.Click
        ' Takes the fifth character of the button's name as its index. Buttons 0–1 serve the
        ' company bounds, 2–3 the project bounds and 4–5 the worker bounds.
        Dim Index As Short = CShort(Mid(eventSender.name, 5, 1))
        Select Case Index
            Case 0, 1
                Ccode(Index).Focus()
                ' The focus must move first because the F3 branch of PrtOik_KeyDown picks the
                ' search form from ActiveControl. This call also leaves Keypr at F3 for
                ' PrtOik_Activated.
                PrtOik_KeyDown(Me, New System.Windows.Forms.KeyEventArgs(System.Windows.Forms.Keys.F3))
        End Select

        If Index = 2 Or Index = 3 Then
            Pcode(Index - 2).Focus()
            PrtOik_KeyDown(Me, New System.Windows.Forms.KeyEventArgs(System.Windows.Forms.Keys.F3))
        End If

        If Index = 4 Or Index = 5 Then
            Ecode(Index - 4).Focus()
            PrtOik_KeyDown(Me, New System.Windows.Forms.KeyEventArgs(System.Windows.Forms.Keys.F3))
        End If
    End Sub


    Private Sub PrtOik_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
        ' While minimized, no pick is applied and Keypr is kept for a later activation.
        If Me.WindowState = FormWindowState.Minimized Then
            Exit Sub
        End If
        Dim Index As Short
        If Keypr = System.Windows.Forms.Keys.F3 Then
            ' ActiveControl is still the box where F3 was pressed, so its name prefix tells which
            ' kind of code the search returned.
            Select Case Strings.Left(Me.ActiveControl.Name, 5)
                Case "Ccode"
                    Index = Ccode.GetIndex(Me.ActiveControl)
                    ' Gcode(0) is read as the picked company code. Feeding it through Ccode_Leave
                    ' fills the name and reruns FixAll, as if typed.
                    If Trim(Gcode(0)) <> "" Then
                        Ccode(Index).Text = Trim(Gcode(0))
                        Ccode_Leave(Ccode(Index), New System.EventArgs())
                    End If
                    If Index = 0 Then
                        Ccode(1).Focus()
                    Else
                        Ccode(2).Focus()
                    End If
                Case "Pcode"
                    Index = Pcode.GetIndex(Me.ActiveControl)
                    ' Gcode(18) is read as a 10-character company followed by a 10-character
                    ' project, e.g. "C1" padded to 10 then "P7" gives project "P7". It is applied
                    ' only when that company equals Ccode(0).
                    If Trim(Strings.Left(Gcode(18), 10)) = Trim(Ccode(0).Text) Then
                        Pcode(Index).Text = Trim(Mid(Gcode(18), 11, 10))
                        Pcode_Leave(Pcode(Index), New System.EventArgs())
                        If Index = 0 Then
                            Pcode(1).Focus()
                        Else
                            Pcode(2).Focus()
                        End If
                    End If
                Case "Ecode"
                    Index = Ecode.GetIndex(Me.ActiveControl)
                    ' Gcode(11) uses the same layout with a worker code in characters 11–20.
                    If Trim(Strings.Left(Gcode(11), 10)) = Trim(Ccode(0).Text) Then
                        Ecode(Index).Text = Trim(Mid(Gcode(11), 11, 10))
                        Ecode_Leave(Ecode(Index), New System.EventArgs())
                        If Index = 0 Then
                            Ecode(1).Focus()
                        Else
                            Ecode(2).Focus()
                        End If
                    End If
            End Select
            Keypr = -1 ' The pick is taken once, not again at a later activation.
        End If
        ' Keypr is 0 after Load, Enter, Up or Down, and printing, so those activations start again
        ' at the first company box.
        If Keypr = 0 Then Ccode(0).Focus()
    End Sub

    ''' <summary>
    ''' Clicking any control other than a Find button or a Button activates this MDI child, since a
    ''' click on a child's controls alone may not bring it forward.
    ''' </summary>
    Private Sub ForAll_Click(ByVal sender As Object, ByVal e As EventArgs)
        'For Form with MdiParent
        If Strings.Left(sender.Name, 4) <> "Find" And Not TypeOf sender Is System.Windows.Forms.Button Then
            Me.Activate()
        End If
    End Sub

    Private Sub Frm_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Click
        Me.Activate()
    End Sub

    Private Sub PrtOik_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim controlList As New List(Of Control)()
        ' GetNextControl walks the tab order through nested containers, so controls inside panels
        ' and groups also get the click handler.
        Dim Ctl As Control = GetNextControl(Me, True)
        controlList.Add(Ctl)
        While Ctl IsNot Nothing
            Ctl = GetNextControl(Ctl, True)
            If Ctl IsNot Nothing Then
                controlList.Add(Ctl)
            End If
        End While

        For Each listCtl As Control In controlList
            AddHandler listCtl.Click, AddressOf ForAll_Click
        Next

        ' Positions the form in twips converted to pixels.
        Me.Top = VB6.TwipsToPixelsY(150)
        Me.Left = VB6.TwipsToPixelsX(160)
        Keypr = 0
        CompSel = False
        KeysEnable = True

        ' The second toolbar item is hidden, so only items 0 and 2 reach Tools_ButtonClick through
        ' the visible toolbar.
        Me.Tools.Items(1).Visible = False
        ' Each report shows only the check boxes that PrtData reads for it. Case 1 shows PerEid,
        ' case 2 shows EidosKin and AsfHm, case 3 shows PerErg, and case 0 shows none.
        Select Case Oiksel
            Case 0
                Me.Text = "Ευρετήριο Κινήσεων Οικοδομικών"
                EidosKin.Visible = False
                AsfHm.Visible = False
                PerErg.Visible = False
                PerEid.Visible = False
            Case 1
                Me.Text = "Πραγματοποιηθέντα Ημερομίσθια"
                EidosKin.Visible = False
                AsfHm.Visible = False
                PerErg.Visible = False
            Case 2
                Me.Text = "Μισθοδοτική Κατάσταση"
                PerErg.Visible = False
                PerEid.Visible = False
            Case 3
                Me.Text = "Λογιστικό Αρθρο"
                EidosKin.Visible = False
                AsfHm.Visible = False
                PerEid.Visible = False
        End Select
        LoadPrtImages(Me, 0, Me.ImgLst, Me.Tools)
        FixColors(Me)
        CountCtrls(Me, FldCnt)
        ' Masks start as all stars, which PrtEyret treats as no filter.
        Ccode(2).Text = New String("*", Ccode(2).MaxLength)
        Pcode(2).Text = New String("*", Pcode(2).MaxLength)
        Ecode(2).Text = New String("*", Ecode(2).MaxLength)
        ' Report 1 starts with year and month 0, and the Etos and Mon Leave handlers do not
        ' replace 0 for it.
        If Oiksel <> 1 Then
            Etos.Text = Year(Sdate)
            Mon.Text = Month(Sdate)
        Else
            Etos.Text = "0"
            Mon.Text = "0"
        End If

        ' A preset company fills both bounds, so FixAll enables the project and worker rows
        ' immediately.
        If Scomp <> "" Then
            Ccode(0).Text = Scomp
            Ccode_Leave(Ccode(0), New System.EventArgs())
            Ccode(1).Text = Scomp
            Ccode_Leave(Ccode(1), New System.EventArgs())
        End If
        FixAll()
    End Sub

    Private Sub PrtOik_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        ' Dividing KeyData by &H10000 leaves only the modifier bits. Shift+F3 gives 1, so keys
        ' pressed with Shift, Ctrl or Alt are ignored here.
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        If Shift = 0 Then
            Select Case KeyCode
                Case System.Windows.Forms.Keys.Enter
                    eventArgs.Handled = True
                    ' Enter always moves forward, whether or not KeysEnable is set.
                    Lbmodule.KeyDown(Me, FldCnt, Me.ActiveControl.TabIndex, True)
                    KeyCode = 0
                    KeysEnable = True
                Case System.Windows.Forms.Keys.Up
                    eventArgs.Handled = True
                    If KeysEnable Then
                        Lbmodule.KeyUp(Me, FldCnt, Me.ActiveControl.TabIndex, True)
                        KeyCode = 0
                    End If
                Case System.Windows.Forms.Keys.Down
                    eventArgs.Handled = True
                    If KeysEnable Then
                        Lbmodule.KeyDown(Me, FldCnt, Me.ActiveControl.TabIndex, True)
                        KeyCode = 0
                    End If
                Case System.Windows.Forms.Keys.Escape
                    eventArgs.Handled = True
                    Exodos()
                Case System.Windows.Forms.Keys.F3
                    eventArgs.Handled = True
                    ' Searches open only for the bound boxes; the mask boxes have no search.
                    If Strings.Left(Me.ActiveControl.Name, 5) = "Ccode" Then
                        If Ccode.GetIndex(Me.ActiveControl) <= 1 Then
                            LbCompSrch.MdiParent = Main
                            LbCompSrch.Show()
                        End If
                    End If
                    If Strings.Left(Me.ActiveControl.Name, 5) = "Pcode" Then
                        If Pcode.GetIndex(Me.ActiveControl) <= 1 Then
                            ProSrch.MdiParent = Main
                            ProSrch.Show()
                        End If
                    End If
                    If Strings.Left(Me.ActiveControl.Name, 5) = "Ecode" Then
                        If Ecode.GetIndex(Me.ActiveControl) <= 1 Then
                            ErgSrch.MdiParent = Main
                            ErgSrch.Show()
                        End If
                    End If
                Case System.Windows.Forms.Keys.F10
                    eventArgs.Handled = True
                    PrtData()
                    KeyCode = 0
            End Select
        End If
        ' Every key is recorded, so a non-zero value other than F3 leaves PrtOik_Activated doing
        ' nothing.
        Keypr = KeyCode
    End Sub

    Private Sub PrtData()
        ' Reset first, so activation after the report window closes returns focus to the first
        ' company box.
        Keypr = 0
        C(0) = Ccode(0).Text
        C(1) = Ccode(1).Text
        C(2) = Ccode(2).Text
        ' Each row's from, to and mask values are passed through FixOria with width 10 before any
        ' report uses them.
        LbEktyp.FixOria(C(0), C(1), C(2), 10)
        P(0) = Pcode(0).Text
        P(1) = Pcode(1).Text
        P(2) = Pcode(2).Text
        LbEktyp.FixOria(P(0), P(1), P(2), 10)
        E(0) = Ecode(0).Text
        E(1) = Ecode(1).Text
        E(2) = Ecode(2).Text
        LbEktyp.FixOria(E(0), E(1), E(2), 10)
        Select Case Oiksel
            Case 0
                PrtEyret()
            Case 1
                ' PerEid chooses the detailed variant of report 1.
                If PerEid.CheckState = CheckState.Unchecked Then
                    PrtOikSumHmer(C(0), C(1), C(2), P(0), P(1), P(2), E(0), E(1), E(2), Val(Etos.Text), Val(Mon.Text))
                Else
                    PrtOikSumHmerEid(C(0), C(1), C(2), P(0), P(1), P(2), E(0), E(1), E(2), Val(Etos.Text), Val(Mon.Text))
                End If
            Case 2
                ' IIf turns each check state into a Boolean argument.
                PrtOikMisthKat(C(0), C(1), C(2), P(0), P(1), P(2), Val(Etos.Text), Val(Mon.Text), IIf(EidosKin.CheckState = CheckState.Checked, True, False), IIf(AsfHm.CheckState = CheckState.Checked, True, False), E(0), E(1), E(2))
            Case 3
                PrtOikLogArth(C(0), C(1), C(2), P(0), P(1), P(2), Val(Etos.Text), Val(Mon.Text), IIf(PerErg.CheckState = CheckState.Checked, True, False), E(0), E(1), E(2))
        End Select
    End Sub
    ''' <summary>
    ''' Prints the movement index. Rows are grouped by company and project, and a header line is
    ''' emitted whenever either changes.
    ''' </summary>
    Private Sub PrtEyret()
        Dim Prnt As New Lbprint
        Dim SqlStr, Grzm, OikChLn, OldComp, OldPcode As String
        On Error GoTo ErrorHandler
        OldComp = "" : OldPcode = ""
        ' Jobs is left-joined, so a movement without a job still appears and Jper comes back null,
        ' handled further down.
        SqlStr = "Select Cepon,Pper,Jper,Eepon,Eonoma,Odiast1,Odiast2,Odiast3,Odiast4,Oik.Ccode,Oik.Pcode,Oik.Ecode,Oik.Jcode,Oik.Oetos,Oik.Omonth,Oik.Oapod,Oik.Odays"
        SqlStr = SqlStr & " From (((Oik Inner Join Company On (Oik.Ccode=Company.Ccode)) Inner Join Project On (Oik.Ccode=Project.Ccode And Oik.Pcode=Project.Pcode)) Inner Join Ergaz On (Oik.Ccode=Ergaz.Ccode And Oik.Ecode=Ergaz.Ecode)) Left Outer Join Jobs On (Oik.Jcode=Jobs.Jcode)"
        ' Movements with Oapod 8 are excluded. Both ends of each code range are inclusive.
        SqlStr = SqlStr & " Where Oik.Oapod<>8 And Oik.Oetos=" & Val(Etos.Text) & " And Oik.Omonth=" & Val(Mon.Text) & " And Oik.Ccode>='" & Replace(C(0), "'", "''") & "' And Oik.Ccode<='" & Replace(C(1), "'", "''") & "'"
        SqlStr = SqlStr & " And Oik.Ecode>='" & Replace(E(0), "'", "''") & "' And Oik.Ecode<='" & Replace(E(1), "'", "''") & "' And Oik.Pcode>='" & Replace(P(0), "'", "''") & "' And Oik.Pcode<='" & Replace(P(1), "'", "''") & "'"
        ' A Like filter is added only when a mask differs from ten stars. For example, the mask
        ' "A*********" adds one condition on Ccode.
        If C(2) <> New String("*", 10) Then SqlStr = SqlStr & " And Oik.Ccode Like '" & Replace(C(2), "'", "''") & "'"
        If P(2) <> New String("*", 10) Then SqlStr = SqlStr & " And Oik.Pcode Like '" & Replace(P(2), "'", "''") & "'"
        If E(2) <> New String("*", 10) Then SqlStr = SqlStr & " And Oik.Ecode Like '" & Replace(E(2), "'", "''") & "'"
        ' The order by company then project is required by the change test below. Unsorted rows
        ' would repeat headers.
        SqlStr = SqlStr & " Order By Oik.Ccode,Oik.Pcode,Oik.Jcode"
        RstRslt.Open(SqlStr, MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
        If RstRslt.RecordCount > 0 Then
            Prnt.MdiParent = Main
            Prnt.Show()
            Prnt.InitTitles("LbCompDt  ProDt     ErgDt     OikDt", "Εταιρεία  Οικ.Εργο  Εργ/μενος Οικ.Κιν.")
            RstRslt.MoveFirst()
            Do
                ' Whenever the company or project changes, a header line is emitted. Before each
                ' new company after the first, a "1#" separator line is emitted. The company name
                ' is padded to 41 characters, the project name to 51, and the whole line to 119.
                If OldComp <> RstRslt.Fields(9).Value Or OldPcode <> RstRslt.Fields(10).Value Then
                    If OldComp <> RstRslt.Fields(9).Value Then
                        If OldComp <> "" Then Prnt.PutLine(New String(" ", 119) & "1#   ", "")
                        OikChLn = RstRslt.Fields(0).Value & New String(" ", 41 - Len(RstRslt.Fields(0).Value))
                    Else
                        OikChLn = New String(" ", 41)
                    End If
                    If OldComp <> RstRslt.Fields(9).Value Or OldPcode <> RstRslt.Fields(10).Value Then OikChLn = OikChLn & RstRslt.Fields(1).Value & New String(" ", 51 - Len(RstRslt.Fields(1).Value))
                    ' The second PutLine argument is built from the company and project codes
                    ' padded to fixed widths.
                    Prnt.PutLine(OikChLn & New String(" ", 119 - Len(OikChLn)) & "1^   ", RstRslt.Fields(9).Value & New String(" ", 47 - Len(RstRslt.Fields(9).Value)) & RstRslt.Fields(9).Value & New String(" ", 10 - Len(RstRslt.Fields(9).Value)) & RstRslt.Fields(10).Value & New String(" ", 10 - Len(RstRslt.Fields(10).Value)))
                    OldComp = RstRslt.Fields(9).Value : OldPcode = RstRslt.Fields(10).Value
                End If
                ' A null job name becomes blank. Otherwise it is cut to 20 characters and padded
                ' to 21.
                Grzm = If(IsDBNull(RstRslt.Fields(2).Value), "", Mid(RstRslt.Fields(2).Value, 1, 20))
                ' The surname and first name are padded to 31 and 16 characters.
                OikChLn = Grzm & New String(" ", 21 - If(IsDBNull(RstRslt.Fields(2).Value), 0, Len(Mid(RstRslt.Fields(2).Value, 1, 20)))) & RstRslt.Fields(3).Value & New String(" ", 31 - Len(RstRslt.Fields(3).Value)) & RstRslt.Fields(4).Value & New String(" ", 16 - Len(RstRslt.Fields(4).Value))
                ' An Odiast value such as "ABCD....EFGH" prints as "AB/CD-EF/GH", using characters
                ' 1–4 and 9–12. A blank value prints as 11 spaces, so the columns stay aligned.
                OikChLn = OikChLn & IIf(Trim(RstRslt.Fields(5).Value) <> "", Mid(RstRslt.Fields(5).Value, 1, 2) & "/" & Mid(RstRslt.Fields(5).Value, 3, 2) & "-" & Mid(RstRslt.Fields(5).Value, 9, 2) & "/" & Mid(RstRslt.Fields(5).Value, 11, 2), New String(" ", 11)) & " "
                OikChLn = OikChLn & IIf(Trim(RstRslt.Fields(6).Value) <> "", Mid(RstRslt.Fields(6).Value, 1, 2) & "/" & Mid(RstRslt.Fields(6).Value, 3, 2) & "-" & Mid(RstRslt.Fields(6).Value, 9, 2) & "/" & Mid(RstRslt.Fields(6).Value, 11, 2), New String(" ", 11)) & " "
                OikChLn = OikChLn & IIf(Trim(RstRslt.Fields(7).Value) <> "", Mid(RstRslt.Fields(7).Value, 1, 2) & "/" & Mid(RstRslt.Fields(7).Value, 3, 2) & "-" & Mid(RstRslt.Fields(7).Value, 9, 2) & "/" & Mid(RstRslt.Fields(7).Value, 11, 2), New String(" ", 11)) & " "
                OikChLn = OikChLn & IIf(Trim(RstRslt.Fields(8).Value) <> "", Mid(RstRslt.Fields(8).Value, 1, 2) & "/" & Mid(RstRslt.Fields(8).Value, 3, 2) & "-" & Mid(RstRslt.Fields(8).Value, 9, 2) & "/" & Mid(RstRslt.Fields(8).Value, 11, 2), New String(" ", 11)) & " "
                ' Odays is right-aligned in two characters, so 5 prints as " 5".
                OikChLn = OikChLn & New String(" ", 2 - Len(CStr(RstRslt.Fields(16).Value))) & CStr(RstRslt.Fields(16).Value)
                ' The key ends with the year, the month zero-padded to two digits (3 becomes "03")
                ' and Oapod.
                Prnt.PutLine(OikChLn & "2    ", RstRslt.Fields(9).Value & New String(" ", 47 - Len(RstRslt.Fields(9).Value)) & RstRslt.Fields(9).Value & New String(" ", 10 - Len(RstRslt.Fields(9).Value)) & RstRslt.Fields(10).Value & New String(" ", 10 - Len(RstRslt.Fields(10).Value)) & New String(" ", 47 - Len(RstRslt.Fields(9).Value & New String(" ", 10 - Len(RstRslt.Fields(9).Value)) & RstRslt.Fields(10).Value & New String(" ", 10 - Len(RstRslt.Fields(10).Value)))) & RstRslt.Fields(9).Value & New String(" ", 10 - Len(RstRslt.Fields(9).Value)) & RstRslt.Fields(11).Value & New String(" ", 10 - Len(RstRslt.Fields(11).Value)) & New String(" ", 47 - Len(RstRslt.Fields(9).Value & New String(" ", 10 - Len(RstRslt.Fields(9).Value)) & RstRslt.Fields(11).Value & New String(" ", 10 - Len(RstRslt.Fields(11).Value)))) & RstRslt.Fields(9).Value & New String(" ", 10 - Len(RstRslt.Fields(9).Value)) & RstRslt.Fields(10).Value & New String(" ", 10 - Len(RstRslt.Fields(10).Value)) & RstRslt.Fields(12).Value & New String(" ", 10 - Len(RstRslt.Fields(12).Value)) & RstRslt.Fields(11).Value & New String(" ", 10 - Len(RstRslt.Fields(11).Value)) & CStr(RstRslt.Fields(13).Value) & IIf(RstRslt.Fields(14).Value <= 9, "0", "") & CStr(RstRslt.Fields(14).Value) & CStr(RstRslt.Fields(15).Value))
                RstRslt.MoveNext()
            Loop Until RstRslt.EOF
            Prnt.FixTitles("Ευρετήριο Κινήσεων Οικοδομικών", 0, False)
            Prnt.FixTitles("Εταιρεία                                |Οικοδομικό Εργο                                   |                       |  |", 1, True)
            Prnt.FixTitles("Φάση                |Επώνυμο                       |Ονομα          |Δ ι ά σ τ η μ α   Ε ρ γ α σ ί α ς              |Ημ|", 2, True)
            ' The print width of 119 matches the padding of the lines above.
            Prnt.Initprint(119, 3, 0.0, 0, True, True, False, "", "Demo Ltd", "")
            Prnt.PictPages()
        Else
            ' Reached when the query returns no rows; no report window is opened.
            ErrMess(18, "", "", 0)
        End If
        RstRslt.Close()
        On Error GoTo 0
        Exit Sub
ErrorHandler:
        ' Closes the recordset only when it is open, so the next PrtEyret call can reopen the
        ' shared field. Errors numbered 364 are passed over without a message.
        If RstRslt.State <> ADODB.ObjectStateEnum.adStateClosed Then RstRslt.Close()
        If Err.Number <> 364 Then MsgBox(Err.Number & " " & Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ !!!")
    End Sub
    Private Sub Mon_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Mon.Enter
        Mon.SelectionStart = 0
        Mon.SelectionLength = Mon.MaxLength
    End Sub
    Private Sub Mon_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Mon.Leave
        FixNumTxt(Mon, 0, False)
        ' Outside report 1, a month of 0 or above 12 falls back to the month of Sdate; for
        ' example, 13 becomes that month.
        If (Val(Mon.Text) = 0 Or Val(Mon.Text) > 12) And Oiksel <> 1 Then Mon.Text = Month(Sdate)
    End Sub
    Private Sub Etos_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Etos.Enter
        Etos.SelectionStart = 0
        Etos.SelectionLength = Etos.MaxLength
    End Sub
    Private Sub Etos_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Etos.Leave
        FixNumTxt(Etos, 0, False)
        ' Outside report 1, a year shorter than four digits, such as "24", is replaced by the year
        ' of Sdate.
        If Len(Trim(Etos.Text)) < 4 And Oiksel <> 1 Then Etos.Text = Year(Sdate)
    End Sub

    Private Sub Tools_ButtonClick(ByVal eventSender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click, Button2.Click, Button3.Click
        Dim Tool As ToolStripItem = eventSender
        ' Items 0 and 1 set PopSelected to 1 or 2 before printing, and item 2 closes the form.
        Select Case Tool.Owner.Items.IndexOf(Tool)
            Case 0, 1
                PopSelected = Tool.Owner.Items.IndexOf(Tool) + 1
                PrtData()
            Case 2 : Exodos()
        End Select
    End Sub

    Private Sub FixAll()
        ' The project and worker rows and their Find buttons are enabled only when both company
        ' bounds are equal and not blank, because those codes are looked up under a single
        ' company.
        Pcode(0).Enabled = IIf(Ccode(0).Text = Ccode(1).Text And Trim(Ccode(0).Text) <> "", True, False)
        Pcode(1).Enabled = Pcode(0).Enabled
        Pcode(2).Enabled = Pcode(0).Enabled
        Ecode(0).Enabled = Pcode(0).Enabled
        Ecode(1).Enabled = Pcode(0).Enabled
        Ecode(2).Enabled = Pcode(0).Enabled
        Find(2).Enabled = Pcode(0).Enabled
        Find(3).Enabled = Pcode(0).Enabled
        Find(4).Enabled = Pcode(0).Enabled
        Find(5).Enabled = Pcode(0).Enabled
        ' When the company range differs, the project and worker selections are reset and their
        ' masks go back to all stars.
        If Ccode(0).Text <> Ccode(1).Text Then
            Pcode(0).Text = ""
            Pcode(1).Text = ""
            Pcode(2).Text = New String("*", Pcode(2).MaxLength)
            Pper(0).Text = ""
            Pper(1).Text = ""
            Ecode(0).Text = ""
            Ecode(1).Text = ""
            Ecode(2).Text = New String("*", Ecode(2).MaxLength)
            Eepon(0).Text = ""
            Eepon(1).Text = ""
        End If
    End Sub

End Class
