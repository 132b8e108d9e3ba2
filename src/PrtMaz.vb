' Collects a company, a branch range with mask and a date period, then passes them to Entypa
' through shared Ent globals. Each Leave handler checks its field against the Company or Ypo table
' through RstRslt and clears codes that are not found. F3 opens a search form, and the pick comes
' back through Gcode, which PrtMaz_Activated copies in when the form is reactivated. Keypr carries
' the last handled key from PrtMaz_KeyDown to PrtMaz_Activated and so decides where focus goes.
' F10 and the first two toolbar buttons end in PrtData.
Option Strict Off
Option Explicit On
Imports ADODB
Imports VB = Microsoft.VisualBasic
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

''' <summary>
''' Μαζική Γνωστοποίηση (ProgramMenu 251): one company, an optional branch range and a date range.
''' Entypa draws the mass notification of hirings (form 33) or of departures (form 34). It takes
''' the company from EntRec, the branch range from EntYpo (from, to and mask, 4 characters each)
''' and the dates from EntDates(0) and EntDates(1) as yyyyMMdd.
''' </summary>
Partial Public Class PrtMaz
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' One recordset shared by the lookups: each Leave handler opens it and closes it again before
    ''' returning, and FormClosing sets it to Nothing.
    ''' </summary>
    Dim RstRslt As New Recordset
    ''' <summary>
    ''' Last key handled by PrtMaz_KeyDown: F3 makes the next activation copy a search pick, 0 sends
    ''' focus to Ccode, and -1 does neither.
    ''' </summary>
    Dim Keypr As Short
    ''' <summary>
    ''' Filled by CountCtrls on load and passed to the Lbmodule navigation calls.
    ''' </summary>
    Dim FldCnt As Short

    Private Sub Ccode_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ccode.Leave
        ' After FormClosing RstRslt is Nothing, so a Leave raised while the form closes runs no
        ' query.
        If IsNothing(RstRslt) Then Exit Sub
        If Trim(Ccode.Text) = "" Then
            Cepon.Text = ""
        Else
            Dim Cmd As New ADODB.Command
            Cmd.ActiveConnection = MisCon
            Cmd.CommandText = "Select Cepon From Company Where Ccode=?"
            Cmd.Parameters.Append(Cmd.CreateParameter("Ccode", DataTypeEnum.adVarWChar, ParameterDirectionEnum.adParamInput, 255, Trim(Ccode.Text)))
            ' A keyset cursor is used so that RecordCount holds the real number of rows, not -1.
            RstRslt.Open(Cmd, , CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
            If RstRslt.RecordCount > 0 Then
                Cepon.Text = RstRslt.Fields(0).Value
            Else
                ' An unknown company code is cleared, not kept.
                Ccode.Text = ""
                Cepon.Text = ""
            End If
            RstRslt.Close()
        End If
        ' The branches belong to the company, so a new company clears them.
        Ycode(0).Text = "" : Yaddr(0).Text = ""
        ' This runs on every leave from Ccode, even when the code did not change.
        Ycode(1).Text = "" : Yaddr(1).Text = ""
    End Sub

    Private Sub Ycode_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ycode.Enter
        Dim Index As Short = Ycode.GetIndex(eventSender)
        Ycode(Index).SelectionStart = 0
        Ycode(Index).SelectionLength = Ycode(Index).MaxLength
    End Sub

    Private Sub Ycode_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ycode.Leave
        If IsNothing(RstRslt) Then Exit Sub
        Dim Index As Short = Ycode.GetIndex(eventSender)
        ' Ycode(0) and Ycode(1) are the two ends of the branch range and are looked up; Ycode(2)
        ' is the mask and is only padded.
        Select Case Index
            Case 0, 1
                If Trim(Ycode(Index).Text) = "" Then
                    Yaddr(Index).Text = ""
                Else
                    Dim Cmd As New ADODB.Command
                    Cmd.ActiveConnection = MisCon
                    Cmd.CommandText = "Select Yaddr From Ypo Where Ccode=? And Ycode=?"
                    Cmd.Parameters.Append(Cmd.CreateParameter("Ccode", DataTypeEnum.adVarWChar, ParameterDirectionEnum.adParamInput, 255, Trim(Ccode.Text)))
                    Cmd.Parameters.Append(Cmd.CreateParameter("Ycode", DataTypeEnum.adVarWChar, ParameterDirectionEnum.adParamInput, 255, Trim(Ycode(Index).Text)))
                    RstRslt.Open(Cmd, , CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
                    If RstRslt.RecordCount > 0 Then
                        Yaddr(Index).Text = RstRslt.Fields(0).Value
                    Else
                        Ycode(Index).Text = ""
                        Yaddr(Index).Text = ""
                    End If
                    RstRslt.Close()
                End If
            Case 2
                ' The mask is always 4 characters, filled with "*".
                Ycode(2).Text = Trim(Ycode(2).Text)
                Ycode(2).Text = Ycode(2).Text & StrDup(4 - Len(Ycode(2).Text), "*")
        End Select
    End Sub

    Private Sub Dates_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Dates.Enter
        Dim Index As Short = Dates.GetIndex(eventSender)
        Dates(Index).SelectionStart = 0
        Dates(Index).SelectionLength = Dates(Index).MaxLength
    End Sub

    Private Sub Dates_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Dates.Leave
        Dim Index As Short = Dates.GetIndex(eventSender)
        Dim BufStr As String = Trim(Dates(Index).Text)
        ' A date FixDate rejects clears the field, which then sets no bound.
        If BufStr <> "" And FixDate(BufStr) = False Then BufStr = ""
        Dates(Index).Text = BufStr
    End Sub

    Private Sub PrtMaz_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        CompSel = True
        RstRslt = Nothing
    End Sub

    Private Sub Exodos()
        Me.Close()
    End Sub

    Private Sub Find_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Find.Click
        ' Find0 is the company, Find1 and Find2 the two branch ends.
        Dim Index As Short = CShort(Mid(eventSender.name, 5, 1))
        If Index = 0 Then Ccode.Focus() Else Ycode(Index - 1).Focus()
        ' Focus is set before this call because the F3 branch picks the search form from
        ' ActiveControl. The call also leaves Keypr at F3 for PrtMaz_Activated.
        PrtMaz_KeyDown(Me, New System.Windows.Forms.KeyEventArgs(System.Windows.Forms.Keys.F3))
    End Sub

    Private Sub PrtMaz_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
        If Me.WindowState = System.Windows.Forms.FormWindowState.Minimized Then Exit Sub
        ' After an F3 search the pick is copied into the active field: Gcode(0) holds the company,
        ' Gcode(5) the company (10 characters) and the branch.
        If Keypr = System.Windows.Forms.Keys.F3 Then
            If VB.Left(ActiveControl.Name, 5) = "Ccode" Then
                If Trim(Gcode(0)) <> "" Then
                    Ccode.Text = Trim(Gcode(0))
                    Ccode_Leave(Ccode, New System.EventArgs())
                End If
                ' After a company pick, focus moves on to the first branch field.
                Ycode(0).Focus()
            End If
            If VB.Left(ActiveControl.Name, 5) = "Ycode" Then
                Dim Index As Short = Ycode.GetIndex(Me.ActiveControl)
                ' Only the two range ends take a search pick; the mask has none.
                If Index <= 1 Then
                    ' The branch is taken only if the company part of Gcode(5) matches the form's
                    ' company. For example, "ABC" padded to 10 characters followed by "0012" gives
                    ' company "ABC" and branch "0012".
                    If Trim(VB.Left(Gcode(5), 10)) = Trim(Ccode.Text) And Trim(Ccode.Text) <> "" Then
                        Ycode(Index).Text = Trim(Mid(Gcode(5), 11, 4))
                        Ycode_Leave(Ycode(Index), New System.EventArgs())
                    End If
                    ' From Ycode(0) focus goes to Ycode(1), and from Ycode(1) it goes to the mask.
                    Ycode(Index + 1).Focus()
                End If
            End If
            Keypr = -1 ' The pick is taken once, not again at a later activation.
        End If
        ' Keypr is 0 after load, after PrtData and after Enter, Up, Down or F10, so each of these
        ' activations puts focus back on Ccode.
        If Keypr = 0 Then Ccode.Focus()
    End Sub

    Private Sub ForAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' A click on any other control reactivates the form, which runs PrtMaz_Activated with the
        ' current Keypr.
        If VB.Left(sender.Name, 4) <> "Find" And Not TypeOf sender Is System.Windows.Forms.Button Then Me.Activate()
    End Sub

    Private Sub Frm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Click
        Me.Activate()
    End Sub

    Private Sub PrtMaz_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim AllControls As New List(Of System.Windows.Forms.Control)
        Dim tmp As System.Windows.Forms.Control = Me.GetNextControl(Me, True)
        AllControls.Add(tmp)
        Do While Not tmp Is Nothing
            tmp = Me.GetNextControl(tmp, True)
            If Not tmp Is Nothing Then AllControls.Add(tmp)
        Loop
        For Each i As System.Windows.Forms.Control In AllControls
            ' Every control found in tab order gets ForAll_Click in addition to its own handlers.
            AddHandler i.Click, AddressOf ForAll_Click
        Next

        Me.Top = VB6.TwipsToPixelsY(150)
        Me.Left = VB6.TwipsToPixelsX(160)
        Keypr = 0
        CompSel = False
        LoadPrtImages(Me, 0, ImgLst, Tools)
        FixColors(Me)
        CountCtrls(Me, FldCnt)
        ' A mask made only of "*" fills the whole field.
        Ycode(2).Text = StrDup(Ycode(2).MaxLength, "*")
        ' The default period is the month of Sdate.
        Dates(0).Text = Format(DateSerial(Year(Sdate), Month(Sdate), 1), "dd/MM/yyyy")
        ' Day 0 of the next month is the last day of the Sdate month, so for a February in a leap
        ' year the period ends on the 29th.
        Dates(1).Text = Format(DateSerial(Year(Sdate), Month(Sdate) + 1, 0), "dd/MM/yyyy")
        If Scomp <> "" Then
            Ccode.Text = Scomp
            ' A company already chosen in Scomp is filled in and looked up as if it had been
            ' typed.
            Ccode_Leave(Ccode, New System.EventArgs())
        End If
    End Sub

    Private Sub PrtMaz_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        ' The modifier bits sit above &H10000, so any Shift, Ctrl or Alt gives a nonzero value and
        ' the key is ignored here.
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        If Shift = 0 Then
            Select Case KeyCode
                Case System.Windows.Forms.Keys.Enter, System.Windows.Forms.Keys.Down
                    eventArgs.Handled = True
                    Lbmodule.KeyDown(Me, FldCnt, Me.ActiveControl.TabIndex, True)
                    ' Zeroing KeyCode stores 0 in Keypr, so the next activation focuses Ccode.
                    KeyCode = 0
                Case System.Windows.Forms.Keys.Up
                    eventArgs.Handled = True
                    Lbmodule.KeyUp(Me, FldCnt, Me.ActiveControl.TabIndex, True)
                    KeyCode = 0
                Case System.Windows.Forms.Keys.Escape
                    eventArgs.Handled = True
                    Exodos()
                Case System.Windows.Forms.Keys.F3
                    eventArgs.Handled = True
                    If VB.Left(Me.ActiveControl.Name, 5) = "Ccode" Then
                        LbCompSrch.MdiParent = Main
                        LbCompSrch.Show()
                    End If
                    If VB.Left(Me.ActiveControl.Name, 5) = "Ycode" Then
                        ' Index 2, the mask, has no search form.
                        If Ycode.GetIndex(Me.ActiveControl) <= 1 Then
                            YpoSrch.MdiParent = Main
                            YpoSrch.Show()
                        End If
                    End If
                Case System.Windows.Forms.Keys.F10
                    eventArgs.Handled = True
                    PrtData(True)
                    KeyCode = 0
            End Select
        End If
        ' Keys that no case handles are also stored, because KeyCode keeps its value for them.
        Keypr = KeyCode
    End Sub

    ''' <summary>
    ''' Asks for hirings or departures and opens Entypa. With Show False Entypa prints and closes.
    ''' </summary>
    Private Sub PrtData(ByVal Show As Boolean)
        Dim Y(2) As String
        Dim Frm As Entypa
        ' Keypr is reset so that reactivation after printing returns focus to Ccode.
        Keypr = 0
        If Trim(Ccode.Text) = "" Then
            ErrMess(37, "", "", 0)
            Exit Sub
        End If
        PopStr = "Προσλήψεων|Απολύσεων|Εξοδος|"
        LbPopUp.ShowDialog()
        ' 0 means the popup was closed without a pick, and 3 is Εξοδος.
        If PopSelected = 0 Or PopSelected = 3 Then Exit Sub
        Y(0) = Ycode(0).Text : Y(1) = Ycode(1).Text : Y(2) = Ycode(2).Text
        FixOria(Y(0), Y(1), Y(2), 4)
        ' A pick of 1 (hirings) gives 33 and a pick of 2 (departures) gives 34.
        EntSel = 32 + PopSelected
        EntRec = Trim(Ccode.Text)
        EntYpo = Y(0) & Y(1) & Y(2)
        ' The dd/MM/yyyy fields become yyyyMMdd, e.g. "05/03/2024" gives "20240305". A blank date
        ' leaves that end open.
        EntDates(0) = Mid(Dates(0).Text, 7, 4) & Mid(Dates(0).Text, 4, 2) & Mid(Dates(0).Text, 1, 2)
        EntDates(1) = Mid(Dates(1).Text, 7, 4) & Mid(Dates(1).Text, 4, 2) & Mid(Dates(1).Text, 1, 2)
        ' A blank field gives "" because Mid of an empty text is empty. "99999999" sorts after
        ' every yyyyMMdd value, and a blank start stays "", which sorts before every value.
        If EntDates(1) = "" Then EntDates(1) = "99999999"
        EntRst = ""
        EntAnt = 1
        EntShow = Show
        EntPdf = False
        EntEmail = 0
        ' Only the year of Sdate is passed; the period itself travels in EntDates.
        EntEtos(0) = Year(Sdate)
        ' Every Ent value is set before this point, because the new Entypa takes its input from
        ' them.
        Frm = New Entypa
        Frm.MdiParent = Main
        Frm.Show()
    End Sub

    Private Sub Tools_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button1.Click, Button2.Click, Button3.Click
        Dim Button As System.Windows.Forms.ToolStripItem = eventSender
        ' The action follows the button's position in the toolbar, not its name.
        Select Case Button.Owner.Items.IndexOf(Button)
            Case 0
                PrtData(True)
            Case 1
                PrtData(False)
            Case 2
                Exodos()
        End Select
    End Sub
End Class
