' Collects a company code range, a ten-character code mask, a year and an optional set of picked
' companies, then hands them to a report or transfer routine chosen by the mode in OristSel and by
' the year. A single form-level recordset is reused: each lookup opens it and closes it before
' returning. Keypr keeps the last key for the Activated handler, which is how a code left in
' Gcode(0) by the F3 search form gets into the active code box. The picker and PrtData both read
' companies ordered by Cepon, so position i in ScrStr lines up with the i-th company row.
Option Strict Off
Option Explicit On
Imports ADODB
Imports VB = Microsoft.VisualBasic
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Partial Public Class PrtOrist
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Shared by every lookup. Each user must Close it before the next Open. FormClosing sets it to
    ''' Nothing, and Ccode_Leave checks for that.
    ''' </summary>
    Dim RstRslt As New Recordset
    ''' <summary>
    ''' Last key seen by KeyDown. 0 makes the next activation focus Ccode(0), F3 makes it pick up
    ''' Gcode(0), and F4 does neither.
    ''' </summary>
    Dim Keypr As Short
    ''' <summary>
    ''' Field count filled by CountCtrls and used for Enter/Up/Down navigation.
    ''' </summary>
    Dim FldCnt As Short

    Private Sub Epilbut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Epilbut.Click
        Dim XLeft, XTop As Short
        ' This local shadows the outer ScrStr, so the list of names sent to the picker leaves the
        ' flag string that PrtData reads untouched.
        Dim ScrStr As String = ""
        RstRslt.Open("Select Cepon From Company Order By Cepon", MisCon, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockReadOnly)
        If RstRslt.RecordCount > 0 Then
            RstRslt.MoveFirst()
            Do
                ' Builds "name|name|" in Cepon order, the same order PrtData walks when it matches
                ' flags to codes.
                ScrStr = ScrStr & Trim(RstRslt.Fields(0).Value) & "|"
                RstRslt.MoveNext()
            Loop Until RstRslt.EOF
        End If
        RstRslt.Close()
        If ScrStr <> "" Then
            Lbscroll.MdiParent = Main
            Lbscroll.Show()
            ' Centres the picker in the main window's client area.
            XLeft = (MainClWid - Lbscroll.Width) / 2
            XTop = (MainClHei - Lbscroll.Height) / 2
            Lbscroll.InitScroll(XLeft, XTop, "Επιλογή Εταιρειών", ScrStr, True)
        End If
        ' F4 keeps the next activation from refocusing Ccode(0) or picking up a search result.
        Keypr = System.Windows.Forms.Keys.F4
    End Sub

    Private Sub Ccode_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ccode.Enter
        Dim Index As Short = Ccode.GetIndex(eventSender)
        If Index = 2 Then
            Ccode(2).SelectionStart = 0
            Ccode(2).SelectionLength = Ccode(2).MaxLength
        End If
    End Sub

    Private Sub Ccode_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ccode.Leave
        ' Focus can leave a code box after FormClosing has cleared the recordset, so no lookup is
        ' attempted then.
        If IsNothing(RstRslt) Then Exit Sub
        Dim Index As Short = Ccode.GetIndex(eventSender)
        Select Case Index
            Case 0, 1
                If Trim(Ccode(Index).Text) = "" Then
                    Cepon(Index).Text = ""
                Else
                    ' Quotes are doubled so a code containing an apostrophe stays inside the SQL
                    ' literal.
                    RstRslt.Open("Select Cepon From Company Where Ccode='" & Replace(Trim(Ccode(Index).Text), "'", "''") & "'", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
                    If RstRslt.RecordCount > 0 Then
                        Cepon(Index).Text = RstRslt.Fields(0).Value
                    Else
                        ' An unknown code clears both the code and the name, so the range never
                        ' keeps a code that has no company.
                        Ccode(Index).Text = ""
                        Cepon(Index).Text = ""
                    End If
                    RstRslt.Close()
                End If
            Case 2
                Ccode(2).Text = Trim(Ccode(2).Text)
                ' Pads the mask to ten characters with asterisks, e.g. "12" becomes "12********".
                Ccode(2).Text = Ccode(2).Text & StrDup(10 - Len(Ccode(2).Text), "*")
        End Select
    End Sub

    Private Sub PrtOrist_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        CompSel = True
        RstRslt = Nothing
    End Sub

    Private Sub Exodos()
        Me.Close()
    End Sub

    Private Sub Find_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Find.Click
        ' The index is the fifth character of the button name, e.g. "Find1" gives 1.
        Dim Index As Short = CShort(Mid(eventSender.name, 5, 1))
        ' Focus must move first, because the F3 branch acts only when the active control is a
        ' range code box.
        Ccode(Index).Focus()
        PrtOrist_KeyDown(Me, New System.Windows.Forms.KeyEventArgs(System.Windows.Forms.Keys.F3))
    End Sub

    Private Sub PrtOrist_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
        If Me.WindowState = System.Windows.Forms.FormWindowState.Minimized Then Exit Sub
        If Keypr = System.Windows.Forms.Keys.F3 Then
            ' Runs only when activation follows an F3 search. The chosen code is written in and
            ' validated through Ccode_Leave, then focus moves on: from the first code to the
            ' second, and from the second to the mask.
            If VB.Left(ActiveControl.Name, 5) = "Ccode" Then
                Dim Index As Short = Ccode.GetIndex(Me.ActiveControl)
                If Trim(Gcode(0)) <> "" Then
                    Ccode(Index).Text = Trim(Gcode(0))
                    Ccode_Leave(Ccode(Index), New System.EventArgs())
                End If
                If Index = 0 Then
                    Ccode(1).Focus()
                Else
                    Ccode(2).Focus()
                End If
            End If
            Keypr = -1 ' The pick is taken once, not again at a later activation.
        End If
        If Keypr = 0 Then Ccode(0).Focus()
    End Sub

    Private Sub ForAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Activates the form on a click, except for buttons and controls whose names start with
        ' "Find".
        If VB.Left(sender.Name, 4) <> "Find" And Not TypeOf sender Is System.Windows.Forms.Button Then Me.Activate()
    End Sub

    Private Sub Frm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Click
        Me.Activate()
    End Sub

    Private Sub PrtOrist_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        Dim AllControls As New List(Of System.Windows.Forms.Control)
        ' Walks the tab order to collect every focusable control, so each one gets the click
        ' handler.
        Dim tmp As System.Windows.Forms.Control = Me.GetNextControl(Me, True)

        AllControls.Add(tmp)
        Do While Not tmp Is Nothing
            tmp = Me.GetNextControl(tmp, True)
            If Not tmp Is Nothing Then AllControls.Add(tmp)
        Loop

        For Each i As System.Windows.Forms.Control In AllControls
            AddHandler i.Click, AddressOf ForAll_Click
        Next

        ' Positions are given in twips and converted to pixels.
        Me.Top = VB6.TwipsToPixelsY(150)
        Me.Left = VB6.TwipsToPixelsX(160)
        Keypr = 0
        CompSel = False
        ScrStr = ""
        Select Case OristSel
            Case 1
                Me.Text = "Αναλυτικός Πίνακας"
            Case 2
                Me.Text = "Μεταφορά Οριστικής"
        End Select
        ' The second toolbar button exists only in mode 2, where pressing it switches PrtData to
        ' mode 3.
        Tools.Items(1).Visible = OristSel = 2
        LoadPrtImages(Me, OristSel - 1, ImgLst, Tools)
        FixColors(Me)
        CountCtrls(Me, FldCnt)
        ' Starts the mask as all asterisks up to MaxLength.
        Ccode(2).Text = StrDup(Ccode(2).MaxLength, "*")
        Etos.Text = VB.Year(Sdate)
        WrtAuto.Visible = (OristSel = 2)
        PrtZero.Visible = (OristSel = 2)
        ' Modes other than 2 hide the extra checkboxes, so the form is made 20 pixels shorter.
        If OristSel <> 2 Then Me.Height = Me.Height - 20
        SumDim.Enabled = Val(Etos.Text) <= 2012
        SumDim.Visible = (OristSel = 2)
        ' A preset company fills both ends of the range, and Ccode_Leave looks up each name.
        If Scomp <> "" Then
            Ccode(0).Text = Scomp
            Ccode_Leave(Ccode(0), New System.EventArgs())
            Ccode(1).Text = Scomp
            Ccode_Leave(Ccode(1), New System.EventArgs())
        End If
        SumDims = True
    End Sub

    Private Sub PrtOrist_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        ' The modifier bits sit above 0x10000 in KeyData, so only unmodified keys are handled
        ' here.
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        If Shift = 0 Then
            Select Case KeyCode
                Case System.Windows.Forms.Keys.Enter
                    eventArgs.Handled = True
                    Lbmodule.KeyDown(Me, FldCnt, Me.ActiveControl.TabIndex, True)
                    ' Setting KeyCode to 0 leaves Keypr at 0, so the next activation focuses
                    ' Ccode(0).
                    KeyCode = 0
                Case System.Windows.Forms.Keys.Up
                    eventArgs.Handled = True
                    Lbmodule.KeyUp(Me, FldCnt, Me.ActiveControl.TabIndex, True)
                    KeyCode = 0
                Case System.Windows.Forms.Keys.Down
                    eventArgs.Handled = True
                    Lbmodule.KeyDown(Me, FldCnt, Me.ActiveControl.TabIndex, True)
                    KeyCode = 0
                Case System.Windows.Forms.Keys.Escape
                    eventArgs.Handled = True
                    Exodos()
                Case System.Windows.Forms.Keys.F3
                    eventArgs.Handled = True
                    If VB.Left(Me.ActiveControl.Name, 5) = "Ccode" Then
                        ' Search is offered only for the two range boxes, not for the mask.
                        If Ccode.GetIndex(Me.ActiveControl) <= 1 Then
                            LbCompSrch.MdiParent = Main
                            LbCompSrch.Show()
                        End If
                    End If
                Case System.Windows.Forms.Keys.F6
                    eventArgs.Handled = True
                    Epilbut_Click(Epilbut, New System.EventArgs())
                Case System.Windows.Forms.Keys.F10
                    eventArgs.Handled = True
                    PopSelected = 1 ' F10 runs the first button, the screen.
                    PrtData()
                    KeyCode = 0
            End Select
        End If
        Keypr = KeyCode
    End Sub

    Private Sub PrtData()
        Dim CurCode(2) As String
        Keypr = 0
        CurCode(0) = Ccode(0).Text
        CurCode(1) = Ccode(1).Text
        CurCode(2) = Ccode(2).Text
        Dim Comps As String
        ' Each position of ScrStr that holds "1" selects the company in the matching row. Its code
        ' is padded with spaces to a fixed ten-character slot, e.g. "AB" plus eight spaces.
        If ScrStr <> "" Then
            RstRslt.Open("Select Ccode From Company Order By Cepon", MisCon, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockReadOnly)
            If RstRslt.RecordCount > 0 Then
                RstRslt.MoveFirst()
                Dim i As Integer = 1
                Do
                    If Mid(ScrStr, i, 1) = "1" Then Comps = Comps & RstRslt.Fields(0).Value & StrDup(10 - Len(RstRslt.Fields(0).Value), " ")
                    RstRslt.MoveNext()
                    i = i + 1
                Loop Until RstRslt.EOF
            End If
            RstRslt.Close()
        End If
        ' Mode 3 lasts only for this run, and every exit after the dispatch sets it back to 2.
        If OristSel = 2 And PopSelected = 2 Then OristSel = 3
        If OristSel = 1 Then
            'μισθωτές,ελευθερ επαγγελ και τέλος
            PopStr = "Μισθωτές Υπηρ.|Ελεύθερα Επαγγ.|Έξοδος|"
            LbPopUp.ShowDialog()
            ' 0 ends the run. ScrStr is left intact in that case, so the company selection
            ' survives for the next attempt.
            If PopSelected = 0 Then Exit Sub
            If PopSelected <> 3 Then
                If PopSelected = 1 Then
                    PrtAnalytMisth(CurCode(0), CurCode(1), CurCode(2), CShort(Val(Etos.Text)), Oikodom.CheckState = CheckState.Checked, Comps)
                Else
                    PrtAnalytRst(CurCode(0), CurCode(1), CurCode(2), CShort(Val(Etos.Text)), Comps)
                End If
            End If
        Else
            ' And binds tighter than Or, so mode 2 always proceeds, while mode 3 proceeds only for
            ' 2012 or later. Mode 3 with year 2011 does nothing and returns to mode 2.
            If OristSel = 3 And Val(Etos.Text) >= 2012 Or OristSel = 2 Then
                ' The year picks the routine. Up to 2011 there is no popup. For 2012 and 2013 the
                ' fourth popup entry is the exit. For 2014 and later the third entry is the exit.
                ' From 2015 on, PrtZero and MetAll are also passed.
                Select Case Val(Etos.Text)
                    Case Is <= 2011
                        WrtAnalyt2011(CurCode(0), CurCode(1), CurCode(2), CShort(Val(Etos.Text)), Oikodom.CheckState = CheckState.Checked, Comps, WrtAuto.CheckState = CheckState.Checked)
                    Case 2012, 2013
                        PopStr = "Μισθωτές Υπηρ.|Ελεύθερα Επαγγ.|Αμοιβές ΔΣ|Έξοδος|"
                        LbPopUp.ShowDialog()
                        ' Restores mode 2 here, because this exit skips the reset at the end.
                        If PopSelected = 0 Then OristSel = 2 : Exit Sub
                        If PopSelected <> 4 Then WrtAnalyt2012(CurCode(0), CurCode(1), CurCode(2), CShort(Val(Etos.Text)), Oikodom.CheckState = CheckState.Checked, Comps, WrtAuto.CheckState = CheckState.Checked, PopSelected)
                    Case 2014
                        PopStr = "Μισθωτές Υπηρ.|Ελεύθερα Επαγγ.|Έξοδος|"
                        LbPopUp.ShowDialog()
                        If PopSelected = 0 Then OristSel = 2 : Exit Sub
                        If PopSelected <> 3 Then WrtAnalyt2014(CurCode(0), CurCode(1), CurCode(2), CShort(Val(Etos.Text)), Oikodom.CheckState = CheckState.Checked, Comps, WrtAuto.CheckState = CheckState.Checked, PopSelected)
                    Case Is >= 2015
                        PopStr = "Μισθωτές Υπηρ.|Ελεύθερα Επαγγ.|Έξοδος|"
                        LbPopUp.ShowDialog()
                        If PopSelected = 0 Then OristSel = 2 : Exit Sub
                        If PopSelected <> 3 Then WrtAnalyt2015(CurCode(0), CurCode(1), CurCode(2), CShort(Val(Etos.Text)), Oikodom.CheckState = CheckState.Checked, Comps, WrtAuto.CheckState = CheckState.Checked, PopSelected, PrtZero.CheckState = CheckState.Checked, MetAll.CheckState = CheckState.Checked)
                End Select

            End If
        End If
        Comps = ""
        ScrStr = ""
        If OristSel = 3 Then OristSel = 2
    End Sub

    Private Sub Etos_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Etos.Enter
        Etos.SelectionStart = 0
        Etos.SelectionLength = Etos.MaxLength
    End Sub

    Private Sub Etos_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Etos.Leave
        FixNumTxt(Etos, 0, False)
        ' Fewer than four digits falls back to the year of Sdate.
        If Len(Trim(Etos.Text)) < 4 Then Etos.Text = VB.Year(Sdate)
        ' SumDim can be changed only for years up to 2012.
        If OristSel = 2 Then SumDim.Enabled = Val(Etos.Text) <= 2012
    End Sub

    Private Sub SumDim_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SumDim.CheckStateChanged
        SumDims = SumDim.CheckState = System.Windows.Forms.CheckState.Checked
    End Sub

    Private Sub Tools_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button1.Click, Button2.Click, Button3.Click
        Dim Button As System.Windows.Forms.ToolStripItem = eventSender
        Select Case Button.Owner.Items.IndexOf(Button)
            Case 0, 1
                ' The first button gives 1 and the second gives 2. PrtData reads 2 in mode 2 as
                ' the switch to mode 3.
                PopSelected = Button.Owner.Items.IndexOf(Button) + 1
                PrtData()
            Case 2
                Exodos()
        End Select
    End Sub

    Private Sub WrtAuto_Click(ByVal sender As Object, ByVal e As EventArgs) Handles WrtAuto.Click
        ' Shows a warning only when the box becomes ticked.
        If WrtAuto.CheckState = System.Windows.Forms.CheckState.Checked Then MsgBox("Θα συμπεριληφθούν οι τεκμαρτές αποδοχές των αυτοκινήτων ΟΛΩΝ των αμοιβόμενων προσώπων της εταιρίας (Αμοιβές ΔΣ και Ελεύθερων Επαγγελματιών).", vbInformation, "ΠΡΟΣΟΧΗ")
    End Sub
End Class
