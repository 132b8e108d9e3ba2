' Builds a printed list of employees whose computed amount differs from the recorded one, for a
' range of companies (two Ccode boxes plus a wildcard pattern) and the value typed in Etos.
' PrtData reads scale limits and rates from Params and then reads the Kins rows joined to Ergaz,
' sorted by company and employee. It totals each employee's rows and hands every finished employee
' to CalcOne, which uses CalcForos for the computed figure and writes a report line when the
' figures differ. Keypr links the key handler to the Activated handler, so a company picked after
' F3 is written back into the focused Ccode box.
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Imports ADODB
Public Class CheckFOR
    ''' <summary>
    ''' Last key seen by CheckFOR_KeyDown. Load and PrtData reset it to 0, Activated sets it to -1
    ''' once an F3 pick is taken, and a value of 0 sends focus to Ccode(0) on the next activation.
    ''' </summary>
    Dim Keypr As Short
    ''' <summary>
    ''' Filled by CountCtrls at load time and passed to the Lbmodule Enter/Up/Down navigation
    ''' helpers.
    ''' </summary>
    Dim FldCnt As Short

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()
        InitializeComponent()
        ' Makes the form an MDI child of Main and ensures Main is shown, so creating this form
        ' also brings up its parent.
        Me.MdiParent = Main
        Main.Show()
    End Sub

    Private Sub Ccode_Enter(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles Ccode.Enter
        Dim Index As Short = Ccode.GetIndex(eventSender)
        If Index = 2 Then
            ' Only the wildcard box Ccode(2) selects its whole text on entry, so typing replaces
            ' the pattern.
            Ccode(2).SelectionStart = 0
            Ccode(2).SelectionLength = Ccode(2).MaxLength
        End If
    End Sub
    Private Sub Ccode_Leave(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles Ccode.Leave
        Dim Index As Short = Ccode.GetIndex(eventSender)
        Dim Rst As Recordset = New ADODB.Recordset
        Select Case Index
            Case 0, 1
                ' Clearing a company code also clears its Cepon label without querying the
                ' database.
                If VB.Trim(Ccode(Index).Text) = "" Then
                    Cepon(Index).Text = ""
                Else
                    ' Single quotes are doubled so the typed code stays a string literal in the
                    ' query.
                    Rst.Open("Select Cepon From Company Where Ccode='" & VB.Replace(VB.Trim(Ccode(Index).Text), "'", "''") & "'", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
                    If Rst.RecordCount > 0 Then
                        Cepon(Index).Text = Rst.Fields(0).Value
                    Else
                        ' An unknown code is wiped together with its label, so only codes found in
                        ' Company remain in boxes 0 and 1.
                        Ccode(Index).Text = ""
                        Cepon(Index).Text = ""
                    End If
                    Rst.Close()
                End If
            Case 2
                ' Pads the pattern to ten characters with '*'; for example "12" becomes
                ' "12********". PrtData compares against ten stars to decide whether the pattern
                ' applies.
                Ccode(2).Text = VB.Trim(Ccode(2).Text)
                Ccode(2).Text = Ccode(2).Text & New String("*", 10 - VB.Len(Ccode(2).Text))
        End Select
        Rst = Nothing
    End Sub
    Private Sub CheckFOR_FormClosing(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Load sets CompSel to False and closing sets it back to True.
        CompSel = True
    End Sub

    Private Sub Exodos()
        Me.Close()
    End Sub
    Private Sub Etos_Enter(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles Etos.Enter
        Etos.SelectionStart = 0
        Etos.SelectionLength = Etos.MaxLength
    End Sub

    Private Sub Etos_Leave(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles Etos.Leave
        FixNumTxt(Etos, 0, False)
        ' Anything shorter than four characters after FixNumTxt falls back to the year of Sdate.
        If VB.Len(VB.Trim(Etos.Text)) < 4 Then Etos.Text = CStr(VB.Year(Sdate))
    End Sub
    Private Sub Find_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Find.Click
        ' The fifth character of the button's name is used as the Ccode index; for example "Find1"
        ' targets Ccode(1).
        Dim Index As Short = CShort(VB.Mid(eventSender.name, 5, 1))
        Ccode(Index).Focus()
        ' Runs the F3 branch of the key handler as if the key were pressed in that box, which
        ' opens the company search.
        CheckFOR_KeyDown(Me, New System.Windows.Forms.KeyEventArgs(Keys.F3))
    End Sub
    Private Sub CheckFOR_Activated(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
        If Me.WindowState = FormWindowState.Minimized Then Exit Sub
        ' An F3 press stored in Keypr means the search form was just used. On return, its pick in
        ' Gcode(0) is copied into the focused Ccode box, validated through Ccode_Leave, and focus
        ' moves on to the next box.
        If Keypr = Keys.F3 Then
            If VB.Left(Me.ActiveControl.Name, 5) = "Ccode" Then
                If VB.Trim(Gcode(0)) <> "" Then
                    Ccode(Ccode.GetIndex(Me.ActiveControl)).Text = VB.Trim(Gcode(0))
                    Ccode_Leave(Ccode(Ccode.GetIndex(Me.ActiveControl)), New System.EventArgs())
                End If
                If Ccode.GetIndex(Me.ActiveControl) = 0 Then
                    Ccode(1).Focus()
                Else
                    Ccode(2).Focus()
                End If
            End If
            Keypr = -1 ' The pick is taken once, not again at a later activation.
        End If
        ' Keypr is 0 only after load, printing or an unmodified Enter/Up/Down/F10, so focus goes
        ' back to the first company box.
        If Keypr = 0 Then Ccode(0).Focus()
    End Sub

    Private Sub ForAll_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim ctl As System.Windows.Forms.Control
        ctl = CType(sender, System.Windows.Forms.Control)
        ' Wired to every control in Load: clicking any control that is not a button and whose name
        ' does not start with "Find" re-activates the form.
        If VB.Left(sender.Name, 4) <> "Find" And Not (TypeOf sender Is Button) Then Me.Activate()
    End Sub

    Private Sub Frm_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Click
        Me.Activate()
    End Sub
    Private Sub CheckFOR_Load(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim ctlList As New List(Of Control)
        ' Walks the whole tab order from the form itself, collecting each control so one Click
        ' handler can be attached to all of them.
        Dim prev As Control = Me.GetNextControl(Me, True)
        ctlList.Add(prev)
        While prev IsNot Nothing
            prev = Me.GetNextControl(prev, True)
            If prev IsNot Nothing Then
                ctlList.Add(prev)
            End If
        End While
        For Each ctl As System.Windows.Forms.Control In ctlList
            AddHandler ctl.Click, AddressOf ForAll_Click
        Next ctl
        Me.Top = CInt(VB6.TwipsToPixelsY(150))
        Me.Left = CInt(VB6.TwipsToPixelsX(160))
        ' Starting values: Keypr at 0 gives focus to Ccode(0) on activation, and CompSel is
        ' cleared until the form closes.
        Keypr = 0
        CompSel = False
        ' The second toolbar item is hidden, so from the toolbar only item 0 prints.
        Tools.Items(1).Visible = False
        LoadPrtImages(Me, 0, ImgLst, Tools)
        FixColors(Me)
        CountCtrls(Me, FldCnt)
        Etos.Text = "2015"
        ' The wildcard box starts as all stars, which PrtData treats as no pattern.
        Ccode(2).Text = New String("*", Ccode(2).MaxLength)
        ' When Scomp is set, both ends of the range are preset to it and validated, so the range
        ' covers that single company.
        If Scomp <> "" Then
            Ccode(0).Text = Scomp
            Ccode_Leave(Ccode(0), New System.EventArgs())
            Ccode(1).Text = Scomp
            Ccode_Leave(Ccode(1), New System.EventArgs())
        End If
    End Sub
    Private Sub CheckFOR_KeyDown(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        ' The modifier bits sit above the low 16 bits of KeyData, so Shift is 0 only when no
        ' Shift/Ctrl/Alt is held. Every key is ignored while a modifier is down.
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        If Shift = 0 Then
            Select Case KeyCode
                Case Keys.Enter
                    eventArgs.Handled = True
                    ' Enter and Down both move forward through the fields and Up moves back, using
                    ' the FldCnt count and the active control's TabIndex.
                    Lbmodule.KeyDown(Me, FldCnt, Me.ActiveControl.TabIndex, True)
                    KeyCode = 0
                Case Keys.Up
                    eventArgs.Handled = True
                    Lbmodule.KeyUp(Me, FldCnt, Me.ActiveControl.TabIndex, True)
                    KeyCode = 0
                Case Keys.Down
                    eventArgs.Handled = True
                    Lbmodule.KeyDown(Me, FldCnt, Me.ActiveControl.TabIndex, True)
                    KeyCode = 0
                Case Keys.Escape
                    eventArgs.Handled = True
                    Exodos()
                Case Keys.F3
                    eventArgs.Handled = True
                    ' The search opens only from the two company boxes (index 0 or 1), not from
                    ' the wildcard box.
                    If (VB.Left(Me.ActiveControl.Name, 5) = "Ccode") And (Ccode.GetIndex(Me.ActiveControl) <= 1) Then
                        LbCompSrch.MdiParent = Main
                        LbCompSrch.Show()
                    End If
                Case Keys.F10
                    eventArgs.Handled = True
                    PrtData()
                    KeyCode = 0
            End Select
        End If
        ' Keys that were fully handled leave 0 here. F3 stays stored for the Activated handler,
        ' and Escape stays stored as well.
        Keypr = KeyCode
    End Sub
    Private Sub PrtData()
        Dim Sc As New Lbprint
        Dim Kl As Lbprog.Kinrec
        Dim Rst As Recordset = New ADODB.Recordset
        Dim RowFnd As Boolean
        ' Flags per employee: 0–11 for months 1–12 of rows with Kapod 0 or 6, 12–14 for Kapod 1–3,
        ' 15 for Kapod 7, 16 for a nonzero Kisol.
        Dim KinExist(16) As Boolean
        Dim PosEkp As Integer
        Dim II As Short
        Dim Ocomp As String
        Dim Cmd As String
        Dim Stmt As String
        Dim Where(2) As String
        ' Index 10 of Wklim is never filled from Params and stays 0, so the last scale band in
        ' CalcForos is open-ended.
        Dim Wklim(10) As Integer
        Dim Klim(10) As Integer
        Dim KlimSyn(10) As Integer
        Dim Sums(2) As Integer
        ' Resets Keypr so the form refocuses Ccode(0) when it is next activated.
        Keypr = 0
        Ocomp = ""
        Stmt = ""
        RowFnd = False
        Kl.Initialize()
        Where(0) = Ccode(0).Text
        Where(1) = Ccode(1).Text
        Where(2) = Ccode(2).Text
        ' The three range values are passed through FixOria with width 10 before they go into the
        ' query.
        FixOria(Where(0), Where(1), Where(2), 10)
        Rst.Open("Select Klimaka1,Klimaka2,Klimaka3,Klimaka4,Klimaka5" & _
                        ",Klimaka6,Klimaka7,Klimaka8,Klimaka9,Klimaka10" & _
              ",KlimSyn1,KlimSyn2,KlimSyn3,KlimSyn4,KlimSyn5" & _
              ",KlimSyn6,KlimSyn7,KlimSyn8,KlimSyn9,KlimSyn10,Posekp" & _
              ",Tekna1,Tekna2,Tekna3,Tekna4 From Params Where Etos=" & Etos.Text, MisCon, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockReadOnly)
        ' Params fields 0–9 are the ten limits, 10–19 the ten rates and 20 is Posekp. With no
        ' matching row, limits and rates stay zero.
        If Rst.RecordCount > 0 Then
            For II = 0 To 9
                Wklim(II) = Rst.Fields(II).Value
                KlimSyn(II) = Rst.Fields(II + 10).Value
            Next II
            PosEkp = Rst.Fields(20).Value
        End If
        Rst.Close()
        Cmd = "Select Kins.Ccode,Kins.Ecode,Kins.Ketos,Kins.Kmonth" & _
            ",Kins.Kapod,Ergaz.Eekath,Ergaz.Etekna,Ergaz.Echild" & _
            ",Ergaz.Eepon,Ergaz.Eonoma,Ergaz.EonomPat" & _
            ",(Select Company.Cepon From Company Where Company.Ccode=Kins.Ccode) As Cepon" & _
            " From Kins Inner Join Ergaz On (Kins.Ccode=Ergaz.Ccode And Kins.Ecode=Ergaz.Ecode)" & _
            " Where Kins.Kapod<>5 And Ergaz.Eoikodom=0 And (Ergaz.EypalOrom<=2 Or Ergaz.EypalOrom=4)" & _
            " And Kins.Ketos=" & Etos.Text & " And Kins.Ccode>='" & _
            VB.Replace(Where(0), "'", "''") & _
            "' And Kins.Ccode<='" & VB.Replace(Where(1), "'", "''") & "'"
        ' The Like filter is added only when the pattern box holds something other than ten stars.
        If Ccode(2).Text <> (New String("*", 10)) Then Cmd = Cmd & " And Kins.Ccode Like '" & VB.Replace(Where(2), "'", "''") & "'"
        Cmd = Cmd & " Order By Kins.Ccode,Kins.Ecode"
        Rst.Open(Cmd, MisCon, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockReadOnly)
        If Rst.RecordCount > 0 Then
            Rst.MoveFirst()
            Do
                ' Rows arrive sorted by company and employee; a change of Ccode or Ecode closes the
                ' previous employee, whose flags and totals are then reset.
                If Stmt <> CStr(Rst.Fields(0).Value) & vbTab & CStr(Rst.Fields(1).Value) Or Stmt = "" Then
                    ' CalcOne runs before Kl is overwritten, so it still sees the previous
                    ' employee's last row values. Rst already points at the next employee's first
                    ' row, and CalcOne steps back to reach the previous one.
                    If Stmt <> "" Then CalcOne(Sc, Rst, KinExist, Kl, Sums, RowFnd, Ocomp, Klim, Wklim, PosEkp, KlimSyn)
                    Stmt = CStr(Rst.Fields(0).Value) & vbTab & CStr(Rst.Fields(1).Value)
                    For II = 0 To 16
                        KinExist(II) = False
                    Next II
                    Sums(0) = 0
                    Sums(1) = 0
                    Sums(2) = 0
                End If
                Kl.Ccode = Rst.Fields(0).Value
                Kl.Ecode = Rst.Fields(1).Value
                Kl.Ketos = Rst.Fields(2).Value
                Kl.Kmonth = Rst.Fields(3).Value
                Kl.Kapod = Rst.Fields(4).Value
                ' Loads the data for this row and computes its sums, which are then added into the
                ' employee's three running totals.
                LoadKinKin(Kl, False, False, True, False, False, False, False, False)
                CalcKinSums(Kl)
                Sums(0) = Sums(0) + Kl.Sapod
                Sums(1) = Sums(1) + Kl.Skrat - Kl.KeisfAll
                ' Sums(2) is the recorded figure that CalcOne later compares with the computed
                ' one.
                Sums(2) = Sums(2) + Kl.Kfmy(0) + Kl.Kfmy(1)
                Select Case Rst.Fields(4).Value
                    Case 0, 6
                        ' Kmonth is taken as 1–12, so month 1 sets KinExist(0).
                        KinExist(Rst.Fields(3).Value - 1) = True
                    Case 1, 2, 3
                        '  1 : για αμεσο συμψηφισμο , 2 : περαιωση 100%
                        '  3 : περαιωση 55%
                        '  αν βρω κωδικο κρατηση ξενη απο Εταιρια ή Ταμειο
                        ' τοτε τον μετραω οτι ειναι ενταξει , αυτες ειναι
                        ' 0121-0183-0186-0187-0190-0998
                        If Kl.Kscode <> "0121" And _
                        Kl.Kscode <> "0183" And _
                        Kl.Kscode <> "0186" And _
                        Kl.Kscode <> "0187" And _
                        Kl.Kscode <> "0190" And _
                        Kl.Kscode <> "0998" Then _
                            KinExist(Rst.Fields(4).Value + 11) = True
                    Case 7
                        KinExist(15) = True
                End Select
                ' Kisol is checked for every row, whatever its Kapod.
                If Kl.Kisol <> 0 Then KinExist(16) = True
                Rst.MoveNext()
            Loop While Not Rst.EOF
            ' Closes the last employee. The recordset is at EOF here, so CalcOne moves to the last
            ' row.
            CalcOne(Sc, Rst, KinExist, Kl, Sums, RowFnd, Ocomp, Klim, Wklim, PosEkp, KlimSyn)
            ' Titles and page setup happen only if at least one line was written. Otherwise
            ' ErrMess(18) is shown instead.
            If RowFnd Then
                Sc.FixTitles("Διαφορές Φόρου Ετους " & Etos.Text, 0, False)
                Sc.FixTitles("Εταιρεία                                                  " & _
                                                "                   |", 1, True)
                Sc.FixTitles("Επώνυμο                       " & _
                                         "|Ονομα          |Πατρώνυμο      |Διαφορές Φόρου|", 2, True)
                Sc.Initprint(78, 3, 0, 0, True, True, False, "", "Example Company", "")
                Sc.PictPages()
            End If
        End If
        If Not RowFnd Then ErrMess(18, "", "", 0)
        Rst.Close()
        Rst = Nothing
    End Sub
    ''' <summary>
    ''' Finishes one employee. It steps the recordset back onto that employee's last row and weighs
    ''' the KinExist flags into KinCnt. When field Eekath is 1 or 2 and KinCnt equals IergMonth, it
    ''' computes the figure via CalcForos and prints a line if it differs from Sums(2). It then
    ''' steps forward again, so the caller's loop position is unchanged.
    ''' </summary>
    Private Sub CalcOne(ByRef Prt As Lbprint, ByRef RstRslt As Recordset, ByRef KinExist() As Boolean, _
    ByRef PrtKin As Lbprog.Kinrec, ByRef Sums() As Integer, ByRef RowFnd As Boolean, _
    ByRef Ocomp As String, ByRef Klim() As Integer, ByRef Wklim() As Integer, ByRef PosEkp As Integer, ByRef KlimSyn() As Integer)
        Dim Foros As Integer
        Dim ALine As String
        Dim BLine As String
        Dim II As Byte
        Dim KinCnt As Byte
        ' At EOF there is no row to step back from, so MoveLast is used; MoveNext at the end then
        ' returns the recordset to EOF.
        If RstRslt.EOF Then
            RstRslt.MoveLast()
        Else
            RstRslt.MovePrevious()
        End If
        KinCnt = 0
        ALine = ""
        ' Flags 12 and 13 weigh 5 and every other flag weighs 10; for example twelve months plus
        ' flag 14 give 130.
        For II = 0 To 16
            If KinExist(II) Then
                Select Case II
                    Case 12, 13
                        KinCnt = KinCnt + 5
                    Case Else
                        KinCnt = KinCnt + 10
                End Select
            End If
        Next II
        ' Fields.Count - 7 is Eekath in the twelve-column query. The counts from the end also give
        ' Cepon (−1), Eepon (−4), Eonoma (−3) and EonomPat (−2).
        If (RstRslt.Fields(RstRslt.Fields.Count - 7).Value = 1 Or RstRslt.Fields(RstRslt.Fields.Count - 7).Value = 2) And KinCnt = PrtKin.IergMonth Then
            CalcForos(Foros, RstRslt, KinCnt, Klim, Wklim, Sums, PrtKin, PosEkp, KlimSyn)
            If Foros <> Sums(2) Then
                If Not RowFnd Then
                    Prt.MdiParent = Main
                    Prt.Show()
                    Prt.InitTitles("LbCompDt  ErgDt", "Εταιρεία  Εργ/μενοι")
                End If
                RowFnd = True
                ' A company header line is printed whenever the company changes. A separator line
                ' goes before every header except the first.
                If Ocomp = "" Or Ocomp <> RstRslt.Fields(0).Value Then
                    If Ocomp <> "" Then Prt.PutLine(New String(" ", 78) & "1#   ", "")
                    ' Pads Cepon to 78 characters.
                    ALine = (RstRslt.Fields(RstRslt.Fields.Count - 1).Value & New String(" ", 78 - VB.Len(RstRslt.Fields(RstRslt.Fields.Count - 1).Value)))
                    Prt.PutLine(ALine & "1^   ", CStr(RstRslt.Fields(0).Value))
                    Ocomp = CStr(RstRslt.Fields(0).Value)
                End If
                ' Fixed columns: Eepon padded to 31, then Eonoma and EonomPat to 16 each.
                ALine = RstRslt.Fields(RstRslt.Fields.Count - 4).Value & _
                    New String(" ", 31 - VB.Len(RstRslt.Fields( _
                                    RstRslt.Fields.Count - 4).Value)) & _
                        RstRslt.Fields(RstRslt.Fields.Count - 3).Value & _
                    New String(" ", 16 - VB.Len(RstRslt.Fields( _
                                    RstRslt.Fields.Count - 3).Value)) & _
                        RstRslt.Fields(RstRslt.Fields.Count - 2).Value & _
                    New String(" ", 16 - VB.Len(RstRslt.Fields( _
                                    RstRslt.Fields.Count - 2).Value))
                ' The difference is shown with two decimals after dividing by 100. Anything longer
                ' than 12 characters is shown as 12 stars, then right-aligned in 14 columns.
                BLine = VB.Format((Foros - Sums(2)) / 100, "#,###,##0.00")
                If VB.Len(BLine) > 12 Then BLine = New String("*", 12)
                ALine = ALine & New String(" ", 14 - VB.Len(BLine)) & BLine
                Prt.PutLine(ALine & "2    ", RstRslt.Fields(0).Value & _
                                New String(" ", 47 - VB.Len(RstRslt.Fields(0).Value)) & _
                                    RstRslt.Fields(0).Value & _
                                    New String(" ", 10 - VB.Len(RstRslt.Fields(0).Value)) & _
                                    RstRslt.Fields(1).Value & _
                                    New String(" ", 10 - VB.Len(RstRslt.Fields(1).Value)))
            End If
        End If
        RstRslt.MoveNext()
    End Sub
    ''' <summary>
    ''' Computes the figure from the totals. The Params limits are scaled to the employee's weight
    ''' KinCnt, an allowance starting at 210000 is reduced as income rises, the banded rates are
    ''' applied, the allowance is subtracted, the result is floored at 0 and then reduced by PosEkp
    ''' ten-thousandths.
    ''' </summary>
    Private Sub CalcForos(ByRef Foros As Integer, ByRef RstRslt As Recordset _
                                , ByRef KinCnt As Byte, ByRef Klim() As Integer _
                                , ByRef Wklim() As Integer, ByRef Sums() As Integer, ByRef PrtKin As Lbprog.Kinrec _
                                , ByRef PosEkp As Integer, ByRef KlimSyn() As Integer)
        Dim Rest As Integer
        Dim Anapir As Integer = 210000
        Dim Elaxth As Integer
        Dim II As Short
        ' Klim is rebuilt from Wklim on each call, so the scaling below never builds up across
        ' employees.
        For II = 0 To 10
            Klim(II) = Wklim(II)
        Next II
        Foros = 0
        ' For example, Sums 5,000,000, 1,000,000 and 0 give Rest 4,000,000.
        Rest = Sums(0) - Sums(1) + Sums(2)
        For II = 0 To 10
            If PrtKin.Kscode = "0121" Or _
                   PrtKin.Kscode = "0183" Or _
                   PrtKin.Kscode = "0186" Or _
                   PrtKin.Kscode = "0187" Or _
                   PrtKin.Kscode = "0190" Or _
                   PrtKin.Kscode = "0998" Then
                ' With one of these six Kscode values the divisor is fixed at 120 (5 × 24) instead
                ' of IergMonth.
                Klim(II) = RoundNum(Klim(II) * (KinCnt / (5 * 24)), 0)
                ' The allowance is worked out once, during the first pass.
                If II = 0 And Anapir <> 0 Then
                    ' Above twice the 2,100,000 threshold (scaled) the allowance is dropped
                    ' entirely.
                    If Rest > RoundNum(4200000 * (KinCnt / (5 * 24)), 0) Then Anapir = 0
                    If Anapir <> 0 And Rest > RoundNum(2100000 * (KinCnt / (5 * 24)), 0) Then
                        ' For Ketos up to 2015, Rest is first rounded to a multiple of KinCnt ×
                        ' 100000 / 120. With KinCnt 120 and Rest 3,000,000 this gives 3,000,000,
                        ' and the allowance becomes 210000 − 900000 / 10 = 120000.
                        If RstRslt.Fields(2).Value <= 2015 Then
                            Elaxth = RoundNum(Rest * (120 / (KinCnt * 100000)), 0)
                            Elaxth = RoundNum(Elaxth * ((KinCnt * 100000) / 120), 0)
                            Anapir = RoundNum(Anapir * (KinCnt / (5 * 24)) - (Elaxth - RoundNum(2100000 * (KinCnt / (5 * 24)), 0)) / 10, 0)
                        Else
                            ' Later years use Rest directly: the allowance falls by one tenth of
                            ' the excess over the scaled threshold.
                            Anapir = RoundNum(Anapir * (KinCnt / (5 * 24)) - (Rest - RoundNum(2100000 * (KinCnt / (5 * 24)), 0)) / 10, 0)
                        End If
                    Else
                        Anapir = RoundNum(Anapir * (KinCnt / (5 * 24)), 0)
                    End If
                End If
            Else
                ' The same steps as above, with IergMonth as the divisor.
                Klim(II) = RoundNum(Klim(II) * (KinCnt / PrtKin.IergMonth), 0)
                If II = 0 And Anapir <> 0 Then
                    If Rest > RoundNum(4200000 * (KinCnt / PrtKin.IergMonth), 0) Then Anapir = 0
                    If Anapir <> 0 And Rest > RoundNum(2100000 * (KinCnt / PrtKin.IergMonth), 0) Then
                        If RstRslt.Fields(2).Value <= 2015 Then
                            Elaxth = RoundNum(Rest * (PrtKin.IergMonth / (KinCnt * 100000)), 0)
                            Elaxth = RoundNum(Elaxth * ((KinCnt * 100000) / PrtKin.IergMonth), 0)
                            Anapir = RoundNum(Anapir * (KinCnt / PrtKin.IergMonth) - (Elaxth - RoundNum(2100000 * (KinCnt / PrtKin.IergMonth), 0)) / 10, 0)
                        Else
                            Anapir = RoundNum(Anapir * (KinCnt / PrtKin.IergMonth) - (Rest - RoundNum(2100000 * (KinCnt / PrtKin.IergMonth), 0)) / 10, 0)
                        End If
                    Else
                        Anapir = RoundNum(Anapir * (KinCnt / PrtKin.IergMonth), 0)
                    End If
                End If
            End If
        Next II
        'Erevna klimakas
        For II = 0 To 9
            ' Klim(II + 1) = 0 marks the open top band. For example, with Klim 0 and 1,000,000
            ' followed by 0, rates 2200 and 3000, and Rest 1,500,000, the result is 1,000,000 ×
            ' 0.22 + 500,000 × 0.30 = 370,000.
            If Klim(II + 1) <> 0 Then
                If Rest > (Klim(II + 1) - Klim(II)) Then
                    Foros = Foros + RoundNum((Klim(II + 1) - Klim(II)) * _
                                    (KlimSyn(II) / 10000), 0)
                    Rest = Rest - (Klim(II + 1) - Klim(II))
                Else
                    Foros = Foros + RoundNum(Rest * _
                                    (KlimSyn(II) / 10000), 0)
                    Exit For
                End If
            Else
                Foros = Foros + RoundNum(Rest * _
                                (KlimSyn(II) / 10000), 0)
                Exit For
            End If
        Next II
        ' The allowance is subtracted after the bands, and a negative result becomes 0.
        Foros = Foros - Anapir
        If Foros <= 0 Then Foros = 0
        ' PosEkp is in ten-thousandths; for example 150 multiplies the result by 0.985.
        Foros = RoundNum(Foros * ((10000 - PosEkp) / 10000), 0)
    End Sub
    Private Sub Tools_ButtonClick(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles Button3.Click, Button2.Click, Button1.Click
        Dim Button As System.Windows.Forms.ToolStripItem
        Button = eventSender
        ' Items 0 and 1 set PopSelected to 1 or 2 before printing, and item 2 closes the form.
        Select Case Button.Owner.Items.IndexOf(Button)
            Case 0, 1
                PopSelected = CShort(Button.Owner.Items.IndexOf(Button) + 1)
                PrtData()
            Case 2 : Exodos()
        End Select
    End Sub

End Class
