' A form that collects a company-code range, a sub-code (Ycode) range, two wildcard masks and a
' reference date, and then produces a grouped compensation report in an Lbprint window. The Leave
' handlers check each code against the Company or Ypo table, and FixAll enables the Ycode fields
' only when the range covers one company. F3 or a Find button opens a search form. The choice is
' read back in Activated, signalled through Keypr. F10 or the toolbar runs PrtKostApol when EntSel
' is 0 and PrtKostSynt otherwise. Both routines run the same Ergaz query, compute each employee
' through LoadKinErg, CalcDays and CalcMis, and share Lin, Wstr and the running subtotal with
' PrtSum.
Option Strict Off
Option Explicit On

Imports ADODB
Imports VB = Microsoft.VisualBasic
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Public Class PrtKostApoz
    ''' <summary>
    ''' Last key code seen by KeyDown. F3 tells Activated to take a search pick, -1 marks that pick
    ''' as used, and 0 makes Activated refocus the first company box.
    ''' </summary>
    Dim Keypr As Short
    ''' <summary>
    ''' Control count filled by CountCtrls at load and passed to the Lbmodule arrow and Enter
    ''' navigation.
    ''' </summary>
    Dim FldCnt As Short
    ''' <summary>
    ''' From, to and mask copies of the Ycode boxes. They are passed to FixOria with width 4 and
    ''' then spliced into the report query.
    ''' </summary>
    Dim Y(2) As String
    ''' <summary>
    ''' From, to and mask copies of the Ccode boxes. They are passed to FixOria with width 10 before
    ''' use as query bounds and Like pattern.
    ''' </summary>
    Dim C(2) As String
    ''' <summary>
    ''' Scratch line and number-format buffers shared by both report routines and PrtSum. PrtSum
    ''' overwrites both, so a caller must rebuild Lin after calling it.
    ''' </summary>
    Dim Lin, Wstr As String

    Private Sub ApolDt_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ApolDt.Enter
        ' Selects the whole date so typing replaces it instead of inserting.
        ApolDt.SelectionStart = 0
        ApolDt.SelectionLength = ApolDt.MaxLength
    End Sub

    Private Sub ApolDt_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ApolDt.Leave
        Dim ST As String
        ST = Trim(ApolDt.Text)
        ' A non-blank entry that FixDate rejects is cleared, so the IsDate check at the start of
        ' either report routine then stops the report.
        If ST <> "" And Not FixDate(ST) Then ST = ""
        ApolDt.Text = ST
    End Sub

    Private Sub Ccode_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ccode.Enter
        Dim Index As Short = Ccode.GetIndex(eventSender)
        ' Only the mask box (index 2) selects all its text on entry; the from/to boxes keep the
        ' caret where it lands.
        If Index = 2 Then
            Ccode(2).SelectionStart = 0
            Ccode(2).SelectionLength = Ccode(2).MaxLength
        End If
    End Sub

    Private Sub Ycode_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ycode.Enter
        Dim Index As Short = Ycode.GetIndex(eventSender)
        If Index = 2 Then
            Ycode(2).SelectionStart = 0
            Ycode(2).SelectionLength = Ycode(2).MaxLength
        End If
    End Sub

    Private Sub Ccode_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ccode.Leave
        Dim Index As Short = Ccode.GetIndex(eventSender)
        Dim AdoRs As Recordset = New ADODB.Recordset
        Select Case Index
            ' Indexes 0 and 1 are the from/to company codes. An unknown code clears both the code
            ' and its name, so only codes found in Company reach the report query.
            Case 0, 1
                If Trim(Ccode(Index).Text) = "" Then
                    Cepon(Index).Text = ""
                Else
                    ' Doubling apostrophes keeps a typed quote inside the SQL string literal.
                    AdoRs.Open("Select Cepon From Company Where Ccode='" + Replace(Trim(Ccode(Index).Text), "'", "''") + "'", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
                    If AdoRs.RecordCount > 0 Then
                        Cepon(Index).Text = AdoRs.Fields(0).Value
                    Else
                        Ccode(Index).Text = ""
                        Cepon(Index).Text = ""
                    End If
                    AdoRs.Close()
                End If

            Case 2
                Ccode(2).Text = Trim(Ccode(2).Text)
                ' Pads the mask to 10 characters with "*", e.g. "12" becomes "12" followed by
                ' eight stars, so an untouched mask equals the all-star string the report routines
                ' test for.
                Ccode(2).Text = Ccode(2).Text & New String("*", 10 - Len(Ccode(2).Text))

        End Select
        ' Re-evaluates the Ycode enabling and reset after any company change.
        FixAll()
        AdoRs = Nothing
    End Sub

    Private Sub Ycode_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ycode.Leave
        Dim Index As Short = Ycode.GetIndex(eventSender)
        Dim AdoRs As Recordset = New ADODB.Recordset
        Select Case Index
            Case 0, 1
                If Trim(Ycode(Index).Text) = "" Then
                    Yaddr(Index).Text = ""
                    ' A blank code clears its address and returns at once, without running FixAll.
                    Exit Sub
                Else
                    ' The Ypo lookup pairs each Ycode with the company code of the same index.
                    ' FixAll enables these boxes only when both company codes are equal, so both
                    ' lookups use the same company.
                    AdoRs.Open("Select Yaddr From Ypo Where Ccode='" + Replace(Trim(Ccode(Index).Text), "'", "''") + "' And Ycode='" + Replace(Trim(Ycode(Index).Text), "'", "''") + "'", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
                    If AdoRs.RecordCount > 0 Then
                        Yaddr(Index).Text = AdoRs.Fields(0).Value
                    Else
                        Ycode(Index).Text = ""
                        Yaddr(Index).Text = ""
                    End If
                    AdoRs.Close()
                End If

            Case 2
                Ycode(2).Text = Trim(Ycode(2).Text)
                ' Pads to the 4-character sub-code width, e.g. "3" becomes "3***".
                Ycode(2).Text = Ycode(2).Text & New String("*", 4 - Len(Ycode(2).Text))

        End Select
        FixAll()
        AdoRs = Nothing
    End Sub

    Private Sub PrtKostApoz_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' CompSel is false while this form is open (set in Load) and true once it closes.
        CompSel = True
    End Sub

    Private Sub Exodos()
        Me.Close()
    End Sub

    Private Sub Find_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Find.Click
        ' The Find button index is the 5th character of its name, e.g. "Find2" gives 2. Buttons 0
        ' and 1 serve the company boxes, and 2 and 3 serve Ycode(0) and Ycode(1).
        Dim Ind As Short = Mid(eventSender.name, 5, 1)
        If Ind <= 1 Then
            Ccode(Ind).Focus()
            ' Focuses the target box first, because the simulated F3 decides which search form to
            ' open from the active control and leaves Keypr at F3 for Activated.
            PrtKostApoz_KeyDown(Me, New KeyEventArgs(Keys.F3))
        End If

        If Ind = 2 Or Ind = 3 Then
            Ycode(Ind - 2).Focus()
            PrtKostApoz_KeyDown(Me, New KeyEventArgs(Keys.F3))
        End If
    End Sub

    Private Sub PrtKostApoz_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
        Dim I As Short
        Dim X As String
        If Me.WindowState = System.Windows.Forms.FormWindowState.Minimized Then Exit Sub
        ' Runs when the form regains focus after a search form. Gcode(0) holds the picked company
        ' code, and Gcode(5) holds a 10-character company code followed by a 4-character sub-code.
        If Keypr = System.Windows.Forms.Keys.F3 Then
            X = VB.Left(Me.ActiveControl.Name, 5)
            Select Case X
                Case "Ccode"
                    I = Ccode.GetIndex(Me.ActiveControl)
                    If Trim(Gcode(0)) <> "" Then
                        Ccode(I).Text = Trim(Gcode(0))
                        ' Calls the Leave handler directly so the name lookup and FixAll run as if
                        ' the user had typed the code.
                        Ccode_Leave(Ccode(I), New System.EventArgs())
                    End If
                    ' Advances focus: from-box to to-box, and to-box to the mask.
                    If I = 0 Then Ccode(1).Focus() Else Ccode(2).Focus()

                Case "Ycode"
                    I = Ycode.GetIndex(Me.ActiveControl)
                    ' A picked sub-code is taken only when its company part matches Ccode(0). A
                    ' pick for another company is ignored and focus stays put.
                    If Trim(Microsoft.VisualBasic.Left(Gcode(5), 10)) = Trim(Ccode(0).Text) Then
                        Ycode(I).Text = Trim(Mid(Gcode(5), 11, 4))
                        Ycode_Leave(Ycode(I), New System.EventArgs())
                        If I = 0 Then Ycode(1).Focus() Else Ycode(2).Focus()
                    End If
            End Select
            Keypr = -1 ' The pick is taken once, not again at a later activation.
        End If
        ' Keypr is 0 after load, after a report, or after a navigation key, and then activation
        ' puts focus back on the first company box.
        If Keypr = 0 Then Ccode(0).Focus()
    End Sub
    Private Sub ForAll_Click(ByVal sender As System.Object, ByVal e As EventArgs)
        ' Wired to every control in Load. Clicking anything except a Find control or a button
        ' re-activates the form, which runs the Activated logic above.
        If Microsoft.VisualBasic.Left(sender.Name, 4) <> "Find" And Not TypeOf (sender) Is System.Windows.Forms.Button Then Me.Activate()

    End Sub

    Private Sub Frm_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles Me.Click
        Me.Activate()
    End Sub

    Private Sub PrtKostApoz_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Load
        Dim Ctrl As Control
        Dim ctrlList As New List(Of Control)
        ' GetNextControl with forward order walks the tab order through nested containers, so
        ' controls inside panels also get the click handler.
        Ctrl = GetNextControl(Me, True)
        ctrlList.Add(Ctrl)
        While Not Ctrl Is Nothing
            Ctrl = GetNextControl(Ctrl, True)
            If Not Ctrl Is Nothing Then
                ctrlList.Add(Ctrl)
            End If
        End While
        For Each con As Control In ctrlList
            AddHandler con.Click, AddressOf ForAll_Click
        Next
        Top = VB6.TwipsToPixelsY(150)
        Left = VB6.TwipsToPixelsX(160)
        Keypr = 0
        CompSel = False

        FixColors(Me)
        CountCtrls(Me, FldCnt)
        LoadPrtImages(Me, 0, Me.ImgLst, Me.Tools)
        ProEid.Visible = (EntSel = 0)
        Tools.Items(1).Visible = False
        ' Default reference date is the last day of Sdate's year in dd/MM/yyyy. The report
        ' routines slice that layout with Mid: day at 1, month at 4, year at 7.
        ApolDt.Text = "31/12/" & Year(Sdate)
        ' All-star masks mean no Like filter; the report routines compare against exactly these
        ' strings.
        Ccode(2).Text = New String("*", Ccode(2).MaxLength)
        Ycode(2).Text = New String("*", Ycode(2).MaxLength)
        ' A preselected company Scomp fills both ends of the range, which makes it a single
        ' company, so FixAll enables the Ycode boxes.
        If Scomp <> "" Then
            Ccode(0).Text = Scomp
            Ccode_Leave(Ccode(0), New System.EventArgs())
            Ccode(1).Text = Scomp
            Ccode_Leave(Ccode(1), New System.EventArgs())
        End If
        FixAll()
    End Sub

    Private Sub PrtKostApoz_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        Dim KeyCode As Short = eventArgs.KeyCode
        ' The modifier flags sit above bit 16 of KeyData, so Shift gives 1, Control 2 and Alt 4.
        ' Only unmodified keys are handled.
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        If Shift = 0 Then
            Select Case KeyCode
                Case System.Windows.Forms.Keys.Enter
                    eventArgs.Handled = True
                    ' Enter moves to the next field like Down. Clearing KeyCode leaves Keypr at 0,
                    ' so the next activation refocuses the first company box.
                    Lbmodule.KeyDown(Me, FldCnt, Me.ActiveControl.TabIndex, True) 'ENTER = DOWN ARROW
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
                        ' Only the from/to boxes (index 0 or 1) open a search; the mask box does
                        ' not.
                        If Not Ccode.GetIndex(Me.ActiveControl) > 1 Then
                            LbCompSrch.MdiParent = Main
                            LbCompSrch.Show()
                        End If
                    End If
                    If VB.Left(Me.ActiveControl.Name, 5) = "Ycode" Then
                        If Not Ycode.GetIndex(Me.ActiveControl) > 1 Then
                            YpoSrch.MdiParent = Main
                            YpoSrch.Show()
                        End If
                    End If
                Case System.Windows.Forms.Keys.F10
                    eventArgs.Handled = True
                    If EntSel = 0 Then
                        ' EntSel picks the report variant; the toolbar does the same.
                        PrtKostApol()
                    Else
                        PrtKostSynt()
                    End If
                    KeyCode = 0
            End Select
        End If

        ' Escape and unhandled keys are stored as they are, and F3 stays F3 so Activated takes the
        ' pick when the search form returns focus.
        Keypr = KeyCode
    End Sub

    Private Sub Tools_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button1.Click, Button2.Click, Button3.Click
        Dim BT As ToolStripItem = eventSender
        ' The button's position in its toolbar decides the action. Items 0 and 1 both run the
        ' report (item 1 is hidden at load), and item 2 closes the form.
        Dim Index As Short = BT.Owner.Items.IndexOf(BT)
        Select Case Index
            Case 0, 1
                If EntSel = 0 Then
                    PrtKostApol()
                Else
                    PrtKostSynt()
                End If
            Case 2
                Exodos()
        End Select
    End Sub

    Private Sub FixAll()
        ' The sub-code fields and their Find buttons are usable only for a single non-blank
        ' company, e.g. equal from/to codes enable them and different codes disable them.
        Ycode(0).Enabled = Ccode(0).Text = Ccode(1).Text And Trim(Ccode(0).Text) <> ""
        Ycode(1).Enabled = Ycode(0).Enabled
        Ycode(2).Enabled = Ycode(0).Enabled
        Find(2).Enabled = Ycode(0).Enabled
        Find(3).Enabled = Ycode(0).Enabled

        ' When the company range spans several codes, any stale sub-code filter is reset to
        ' unfiltered so it cannot narrow the query.
        If Ccode(0).Text <> Ccode(1).Text Then
            Ycode(0).Text = ""
            Ycode(1).Text = ""
            Ycode(2).Text = New String("*", Ycode(2).MaxLength)
            Yaddr(0).Text = ""
            Yaddr(1).Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Lists each matching employee with the amount CalcMis gives when the leaving date is set to
    ''' the reference date. Rows are grouped under a company (or field 40 value) header, with a
    ''' subtotal per group.
    ''' </summary>
    Private Sub PrtKostApol()
        Dim NewRec As Kinrec
        Dim Idl9, Idl10 As Integer
        ' Προβολή/Εκτύπωση Κόστους Αποζημιώσεων
        Dim AdoRs As Recordset = New ADODB.Recordset
        Dim Sqls As String
        Dim Lastcod, Lastekt, Oypolekt As String
        Dim YpoSum As Integer
        Dim Prt As New Lbprint
        ' Resets Keypr so activation after the report returns focus to the first company box.
        Keypr = 0
        NewRec.Initialize()
        If Not IsDate(ApolDt.Text) Then Exit Sub
        On Error GoTo Errorhandler
        Y(0) = Ycode(0).Text
        Y(1) = Ycode(1).Text
        Y(2) = Ycode(2).Text
        FixOria(Y(0), Y(1), Y(2), 4)
        C(0) = Ccode(0).Text
        C(1) = Ccode(1).Text
        C(2) = Ccode(2).Text
        FixOria(C(0), C(1), C(2), 10)
        Lastcod = ""
        Lastekt = ""
        Oypolekt = ""
        YpoSum = 0
        ' The reference date is rebuilt as yyyyMMdd to compare with Dpros as text, and only its
        ' year is compared with Dapol. The last three selected columns are Eidik, KK and Cepon,
        ' read below as Fields.Count-3, -2 and -1.
        Sqls = "Select Ergaz.*," &
            "(Select Cline From Codes Where Ccode='01' + Ergaz.Eeidik) As Eidik," &
            "(Select Cline From Codes Where Ccode='05' + Left(Ergaz.EcostCod,4)) As KK," &
            "Company.Cepon " &
            "From Ergaz Inner Join Company On Ergaz.Ccode=Company.Ccode " &
            "Where Ergaz.EypalOrom<=2 And Ergaz.Eoikodom=0 " &
            "And Exists (Select Ccode From ErgDates Where (Ltrim(Dapol)='' Or Left(Dapol,4)>='" + Mid(ApolDt.Text, 7, 4) &
            "') And Dpros<='" + Mid(ApolDt.Text, 7, 4) + Mid(ApolDt.Text, 4, 2) + Mid(ApolDt.Text, 1, 2) &
            "' And ErgDates.Ccode=Ergaz.Ccode And ErgDates.Ecode=Ergaz.Ecode)"
        ' Company filters apply only when some company box is filled. Sub-code filters are nested
        ' inside, so they are ignored when no company is given. A Like clause is added only when a
        ' mask differs from all stars.
        If Trim(C(0)) <> "" Or Trim(C(1)) <> "" Or Trim(C(2)) <> "" Then
            Sqls = Sqls & " And Ergaz.Ccode>='" & Replace(C(0), "'", "''") & "' And Ergaz.Ccode<='" & Replace(C(1), "'", "''") & "'"
            If Ccode(2).Text <> New String("*", 10) Then
                Sqls = Sqls & " And Ergaz.Ccode Like '" & Replace(C(2), "'", "''") & "'"
            End If
            If Trim(Y(0)) <> "" Or Trim(Y(1)) <> "" Or Trim(Y(2)) <> "" Then
                Sqls = Sqls & " And Ergaz.Eypo>='" & Replace(Y(0), "'", "''") & "' And Ergaz.Eypo<='" & Replace(Y(1), "'", "''") & "'"
                If Ycode(2).Text <> New String("*", 4) Then
                    Sqls = Sqls & " And Ergaz.Eypo Like '" & Replace(Y(2), "'", "''") & "'"
                End If
            End If
        End If
        ' Grouping below relies on this order, because a header and subtotal are emitted each time
        ' consecutive rows change company or field 40 value.
        Sqls = Sqls & " Order By Ergaz.Ccode,Ergaz.Eypo,Ergaz.Eepon"
        ' A static cursor gives a real RecordCount for the empty check.
        AdoRs.Open(Sqls, MisCon, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockReadOnly)
        If AdoRs.RecordCount > 0 Then
            Prt.MdiParent = Main
            Prt.Show()
            Prt.InitTitles("LbCompDt  ErgDt", "Εταιρεία  Εργ" + Chr(92) + "μενος")
            AdoRs.MoveFirst()
            Do While Not AdoRs.EOF
                NewRec.Ketos = Val(Mid(ApolDt.Text, 7, 4))
                NewRec.Kmonth = Val(Mid(ApolDt.Text, 4, 2))
                NewRec.Kapod = 5
                Call LoadKinErg(NewRec, AdoRs, True, False, True, False, False)
                ' Skips employees whose yyyyMMdd leaving date, reordered to dd/MM/yyyy, falls
                ' before the reference date. A blank leaving date counts as the far-future
                ' fallback.
                If NewRec.Iapoxorisi(0) = "" Or CDate(IIf(NewRec.Iapoxorisi(0) <> "", Mid(NewRec.Iapoxorisi(0), 7, 2) + "/" + Mid(NewRec.Iapoxorisi(0), 5, 2) + "/" + Mid(NewRec.Iapoxorisi(0), 1, 4), "31/12/9999")) >= CDate(ApolDt.Text) Then
                    ' A new header starts on the first row, on a company change, or when field 40
                    ' differs from the previous non-blank value.
                    If Lastcod = "" Or Lastcod <> AdoRs.Fields(0).Value Or (Lastekt <> "" And Lastekt <> AdoRs.Fields(40).Value) Then
                        If Lastcod <> AdoRs.Fields(0).Value Then
                            ' Company data is reloaded for the report year only when the company
                            ' itself changes.
                            LoadDtComp(AdoRs.Fields(0).Value, Year(CDate(ApolDt.Text)))
                        End If
                        ' Flushes the previous group's subtotal, labelled with that group's
                        ' KypoLekt, before the new header.
                        If YpoSum <> 0 Then PrtSum(Prt, YpoSum, Oypolekt)
                        Lin = AdoRs.Fields(AdoRs.Fields.Count - 1).Value
                        Lin = Lin & New String(" ", 133 - Len(Lin))
                        ' The header is the company name padded to 133 characters, followed by the
                        ' 5-character line tag Lbprint expects; the company code is the line's
                        ' key.
                        Prt.PutLine(Lin & "1^   ", AdoRs.Fields(0).Value)
                    End If
                    Lastcod = AdoRs.Fields(0).Value
                    Lastekt = AdoRs.Fields(40).Value
                    Oypolekt = NewRec.KypoLekt
                    ' Setting the leaving date to the reference date makes CalcDays and CalcMis
                    ' compute as if employment ended then.
                    NewRec.Iapoxorisi(0) = Mid(ApolDt.Text, 7, 4) + Mid(ApolDt.Text, 4, 2) + Mid(ApolDt.Text, 1, 2)
                    ' When the ProEid option is checked, Iproidop also gets the reference date,
                    ' but only for IypalOrom 1 or from the year threshold in the code onward.
                    If ProEid.CheckState = CheckState.Checked And (NewRec.IypalOrom = 1 Or Val(Mid(ApolDt.Text, 7, 4)) >= 2022) Then
                        NewRec.Iproidop(0) = Mid(ApolDt.Text, 7, 4) + Mid(ApolDt.Text, 4, 2) + Mid(ApolDt.Text, 1, 2)
                    End If
                    CalcDays(NewRec, Idl9, Idl10, False, False, False, False, False, True, True, False)
                    CalcMis(NewRec, 1, False, True, False)
                    ' Rows with a zero amount print nothing and add nothing to the subtotal.
                    If NewRec.Sapod <> 0 Then
                        ' Fixed-width columns: surname 31, name 16, field 5 16, hire date 11,
                        ' Eidik 19, KK 19 (blanks when NULL), then period 9 and amount 11.
                        Lin = AdoRs.Fields(2).Value & New String(" ", 31 - Len(AdoRs.Fields(2).Value))
                        Lin = Lin & AdoRs.Fields(3).Value & New String(" ", 16 - Len(AdoRs.Fields(3).Value))
                        Lin = Lin & AdoRs.Fields(5).Value & New String(" ", 16 - Len(AdoRs.Fields(5).Value))
                        Lin = Lin & Mid(NewRec.Iproslipsi(0), 7, 2) + "/" + Mid(NewRec.Iproslipsi(0), 5, 2) + "/" + Mid(NewRec.Iproslipsi(0), 1, 4) & " "
                        Lin = Lin & Trim(Mid(AdoRs.Fields(AdoRs.Fields.Count - 3).Value, 1, 19)) & New String(" ", 19 - Len(Trim(Mid(AdoRs.Fields(AdoRs.Fields.Count - 3).Value, 1, 19))))
                        If Not IsDBNull(AdoRs.Fields(AdoRs.Fields.Count - 2).Value) Then
                            Lin = Lin & Trim(Mid(AdoRs.Fields(AdoRs.Fields.Count - 2).Value, 1, 19)) & New String(" ", 19 - Len(Trim(Mid(AdoRs.Fields(AdoRs.Fields.Count - 2).Value, 1, 19))))
                        Else
                            Lin = Lin & New String(" ", 19)
                        End If
                        ' Khmeres is held in thousandths, e.g. 12500 prints as 12.50. Any result
                        ' wider than 8 characters is replaced by stars to keep the column width.
                        Wstr = Format(NewRec.Khmeres / 1000, "###,##0.00")
                        If Len(Wstr) > 8 Then Wstr = New String("*", 8)
                        Wstr = New String(" ", 8 - Len(Wstr)) + Wstr
                        Lin = Lin & Wstr & " "
                        ' Sapod is held in hundredths, e.g. 1234567 prints as "12,345.67",
                        ' right-aligned in 11 characters.
                        Wstr = Format(NewRec.Sapod / 100, "###,##0.00")
                        If Len(Wstr) > 11 Then Wstr = New String("*", 11)
                        Wstr = New String(" ", 11 - Len(Wstr)) + Wstr
                        Lin = Lin & Wstr
                        ' The line key is the company code padded to 47, followed by the company
                        ' code and field 1, each padded to 10.
                        Prt.PutLine(Lin & "2    ", AdoRs.Fields(0).Value & New String(" ", 47 - Len(AdoRs.Fields(0).Value)) & AdoRs.Fields(0).Value & New String(" ", 10 - Len(AdoRs.Fields(0).Value)) & AdoRs.Fields(1).Value & New String(" ", 10 - Len(AdoRs.Fields(1).Value)))
                        YpoSum = YpoSum + NewRec.Sapod
                    End If
                End If
                AdoRs.MoveNext()
            Loop
            ' Emits the last group's subtotal, which the loop only writes when a new group starts.
            If YpoSum <> 0 Then PrtSum(Prt, YpoSum, Oypolekt)
            Prt.FixTitles("Κόστος Αποζημιώσεων", 0, False)
            Prt.FixTitles("Εταιρεία                                |                        Ημ/νία                                         Ημέρες      Αξία    |", 1, True)
            Prt.FixTitles("Επώνυμο                       |Ονομα          |Πατρώνυμο      | Προσ/ψης |Ειδικότητα        |Κέντρο Κόστους    |Μήνες   |Αποζημίωσης|", 2, True)
            Prt.Initprint(133, 3, 0, 0, True, True, False, "", "Sample Company", "")
            Prt.PictPages()
        Else
            ' ErrMess 18 is shown when the query returns no rows.
            ErrMess(18, "", "", 0)
        End If
        AdoRs.Close()
        AdoRs = Nothing

        On Error GoTo 0
        Exit Sub
Errorhandler:
        MsgBox(Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
        ' Shows the error and resumes at the following statement, so the routine continues after a
        ' failing step.
        Resume Next
    End Sub

    ''' <summary>
    ''' Writes a blank separator line, then KypoLekt padded to 121 followed by the 11-character
    ''' subtotal (e.g. 250000 prints "2,500.00"). It resets YpoSum through ByRef so the next group
    ''' starts from zero.
    ''' </summary>
    Private Sub PrtSum(ByRef Prt As Lbprint, ByRef YpoSum As Integer, ByRef OypoLekt As String)
        Prt.PutLine(New String(" ", 133) & "2^   ", "")
        Lin = OypoLekt & New String(" ", 121 - Len(OypoLekt))
        Wstr = Format(YpoSum / 100, "###,##0.00")
        If Len(Wstr) > 11 Then Wstr = New String("*", 11)
        Wstr = New String(" ", 11 - Len(Wstr)) + Wstr
        Lin = Lin + Wstr
        Prt.PutLine(Lin & "2#   ", "")
        YpoSum = 0
    End Sub

    ''' <summary>
    ''' Runs the same query, filters and grouping as PrtKostApol, but starts counting service from a
    ''' computed date instead of the hire date. The amount added to the subtotal is half of Sapod,
    ''' or 0.4 of it when any month matches the KtamEpag/KtamEpik test.
    ''' </summary>
    Private Sub PrtKostSynt()
        Dim NewRec As Kinrec
        Dim Idl9, Idl10 As Integer
        ' Προβολή/Εκτύπωση Κόστους Αποζημιώσεων
        Dim AdoRs As Recordset = New ADODB.Recordset
        Dim Sqls As String
        Dim Lastcod, Lastekt, Oypolekt As String
        Dim YpoSum As Integer
        Dim Prt As New Lbprint
        Keypr = 0
        NewRec.Initialize()
        If Not IsDate(ApolDt.Text) Then Exit Sub
        On Error GoTo Errorhandler
        Y(0) = Ycode(0).Text
        Y(1) = Ycode(1).Text
        Y(2) = Ycode(2).Text
        FixOria(Y(0), Y(1), Y(2), 4)
        C(0) = Ccode(0).Text
        C(1) = Ccode(1).Text
        C(2) = Ccode(2).Text
        FixOria(C(0), C(1), C(2), 10)
        Lastcod = ""
        Lastekt = ""
        Oypolekt = ""
        YpoSum = 0
        Sqls = "Select Ergaz.*," &
            "(Select Cline From Codes Where Ccode='01' + Ergaz.Eeidik) As Eidik," &
            "(Select Cline From Codes Where Ccode='05' + Left(Ergaz.EcostCod,4)) As KK," &
            "Company.Cepon " &
            "From Ergaz Inner Join Company On Ergaz.Ccode=Company.Ccode " &
            "Where Ergaz.EypalOrom<=2 And Ergaz.Eoikodom=0 " &
            "And Exists (Select Ccode From ErgDates Where (Ltrim(Dapol)='' Or Left(Dapol,4)>='" + Mid(ApolDt.Text, 7, 4) + "') " &
            "And Dpros<='" + Mid(ApolDt.Text, 7, 4) + Mid(ApolDt.Text, 4, 2) + Mid(ApolDt.Text, 1, 2) &
            "' And ErgDates.Ccode=Ergaz.Ccode And ErgDates.Ecode=Ergaz.Ecode)"
        If Trim(C(0)) <> "" Or Trim(C(1)) <> "" Or Trim(C(2)) <> "" Then
            Sqls = Sqls & " And Ergaz.Ccode>='" & Replace(C(0), "'", "''") & "' And Ergaz.Ccode<='" & Replace(C(1), "'", "''") & "'"
            If Ccode(2).Text <> New String("*", 10) Then
                Sqls = Sqls & " And Ergaz.Ccode Like '" & Replace(C(2), "'", "''") & "'"
            End If
            If Trim(Y(0)) <> "" Or Trim(Y(1)) <> "" Or Trim(Y(2)) <> "" Then
                Sqls = Sqls & " And Ergaz.Eypo>='" & Replace(Y(0), "'", "''") & "' And Ergaz.Eypo<='" & Replace(Y(1), "'", "''") & "'"
                If Ycode(2).Text <> New String("*", 4) Then
                    Sqls = Sqls & " And Ergaz.Eypo Like '" & Replace(Y(2), "'", "''") & "'"
                End If
            End If
        End If
        Sqls = Sqls & " Order By Ergaz.Ccode,Ergaz.Eypo,Ergaz.Eepon"
        AdoRs.Open(Sqls, MisCon, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockReadOnly)
        If AdoRs.RecordCount > 0 Then
            Prt.MdiParent = Main
            Prt.Show()
            Prt.InitTitles("LbCompDt  ErgDt", "Εταιρεία  Εργ" + Chr(92) + "μενος")
            AdoRs.MoveFirst()
            Do While Not AdoRs.EOF
                NewRec.Ketos = Val(Mid(ApolDt.Text, 7, 4))
                NewRec.Kmonth = Val(Mid(ApolDt.Text, 4, 2))
                NewRec.Kapod = 5
                Call LoadKinErg(NewRec, AdoRs, True, False, True, False, False)
                ' Field 18 is read as ddMMyyyy text. Dstart is that date plus 62 years minus 28 or
                ' minus 16, i.e. 34 or 46 years after it, depending on whether Iproslipsi falls on
                ' or before the yyyyMMdd cutoff in the code.
                Dim Hdate As Date = CDate(Mid(AdoRs.Fields(18).Value, 1, 2) + "/" & Mid(AdoRs.Fields(18).Value, 3, 2) + "/" & Mid(AdoRs.Fields(18).Value, 5, 4))
                Dim DoutDate As Date = Hdate.AddYears(62)
                Dim Dstart As Date
                ' Both sides are yyyyMMdd text, so string order matches date order.
                If NewRec.Iproslipsi(0) <= "19951112" Then
                    Dstart = DoutDate.AddYears(-28)
                Else
                    Dstart = DoutDate.AddYears(-16)
                End If
                ' Employees whose computed start date is after Sdate are left out of the report
                ' entirely.
                If Dstart <= Sdate Then
                    If NewRec.Iapoxorisi(0) = "" Or CDate(IIf(NewRec.Iapoxorisi(0) <> "", Mid(NewRec.Iapoxorisi(0), 7, 2) + "/" + Mid(NewRec.Iapoxorisi(0), 5, 2) + "/" + Mid(NewRec.Iapoxorisi(0), 1, 4), "31/12/9999")) >= CDate(ApolDt.Text) Then
                        If Lastcod = "" Or Lastcod <> AdoRs.Fields(0).Value Or (Lastekt <> "" And Lastekt <> AdoRs.Fields(40).Value) Then
                            If Lastcod <> AdoRs.Fields(0).Value Then
                                LoadDtComp(AdoRs.Fields(0).Value, Year(CDate(ApolDt.Text)))
                            End If
                            If YpoSum <> 0 Then PrtSum(Prt, YpoSum, Oypolekt)
                            Lin = AdoRs.Fields(AdoRs.Fields.Count - 1).Value
                            Lin = Lin & New String(" ", 133 - Len(Lin))
                            ' Στο Iproidop του NewRec έχει την ημ/νια πρόβλεψης
                            Prt.PutLine(Lin & "1^   ", AdoRs.Fields(0).Value)
                        End If
                        Lastcod = AdoRs.Fields(0).Value
                        Lastekt = AdoRs.Fields(40).Value
                        Oypolekt = NewRec.KypoLekt
                        ' Replacing the hire date with Dstart makes CalcDays count from Dstart to
                        ' the reference date; the printed date column shows Dstart too.
                        NewRec.Iproslipsi(0) = Dstart.ToString("yyyyMMdd")
                        NewRec.Iapoxorisi(0) = Mid(ApolDt.Text, 7, 4) + Mid(ApolDt.Text, 4, 2) + Mid(ApolDt.Text, 1, 2)
                        If ProEid.CheckState = CheckState.Checked And (NewRec.IypalOrom = 1 Or Val(Mid(ApolDt.Text, 7, 4)) >= 2022) Then
                            NewRec.Iproidop(0) = Mid(ApolDt.Text, 7, 4) + Mid(ApolDt.Text, 4, 2) + Mid(ApolDt.Text, 1, 2)
                        End If
                        CalcDays(NewRec, Idl9, Idl10, False, False, False, False, False, True, True, False)
                        CalcMis(NewRec, 1, False, True, False)
                        If NewRec.Sapod <> 0 Then
                            Lin = AdoRs.Fields(2).Value & New String(" ", 31 - Len(AdoRs.Fields(2).Value))
                            Lin = Lin & AdoRs.Fields(3).Value & New String(" ", 16 - Len(AdoRs.Fields(3).Value))
                            Lin = Lin & AdoRs.Fields(5).Value & New String(" ", 16 - Len(AdoRs.Fields(5).Value))
                            Lin = Lin & Dstart.ToString("dd/MM/yyyy") & " "
                            Lin = Lin & Trim(Mid(AdoRs.Fields(AdoRs.Fields.Count - 3).Value, 1, 19)) & New String(" ", 19 - Len(Trim(Mid(AdoRs.Fields(AdoRs.Fields.Count - 3).Value, 1, 19))))
                            If Not IsDBNull(AdoRs.Fields(AdoRs.Fields.Count - 2).Value) Then
                                Lin = Lin & Trim(Mid(AdoRs.Fields(AdoRs.Fields.Count - 2).Value, 1, 19)) & New String(" ", 19 - Len(Trim(Mid(AdoRs.Fields(AdoRs.Fields.Count - 2).Value, 1, 19))))
                            Else
                                Lin = Lin & New String(" ", 19)
                            End If
                            Wstr = Format(NewRec.Khmeres / 1000, "###,##0.00")
                            If Len(Wstr) > 8 Then Wstr = New String("*", 8)
                            Wstr = New String(" ", 8 - Len(Wstr)) + Wstr
                            Lin = Lin & Wstr & " "
                            ' Applies rate 0.4 if in any of the 12 months KtamEpag is not 1 while
                            ' KtamEpik is 1, and 0.5 otherwise. E.g. Sapod 1000000 prints 5,000.00
                            ' at 0.5 or 4,000.00 at 0.4.
                            Dim rate As Single = 0.5
                            For ii As Integer = 0 To 11
                                If NewRec.KtamEpag(ii) <> 1 And NewRec.KtamEpik(ii) = 1 Then
                                    rate = 0.4
                                    Exit For
                                End If
                            Next
                            Wstr = Format(NewRec.Sapod * rate / 100, "###,##0.00")
                            If Len(Wstr) > 11 Then Wstr = New String("*", 11)
                            Wstr = New String(" ", 11 - Len(Wstr)) + Wstr
                            Lin = Lin & Wstr
                            Prt.PutLine(Lin & "2    ", AdoRs.Fields(0).Value & New String(" ", 47 - Len(AdoRs.Fields(0).Value)) & AdoRs.Fields(0).Value & New String(" ", 10 - Len(AdoRs.Fields(0).Value)) & AdoRs.Fields(1).Value & New String(" ", 10 - Len(AdoRs.Fields(1).Value)))
                            ' CInt rounds halves to even, e.g. 12345 times 0.5 gives 6172.5, which
                            ' adds 6172 to the subtotal.
                            YpoSum = YpoSum + CInt(NewRec.Sapod * rate)
                        End If
                    End If
                End If
                AdoRs.MoveNext()
            Loop
            If YpoSum <> 0 Then PrtSum(Prt, YpoSum, Oypolekt)
            Prt.FixTitles("Κόστος Αποζημιώσεων", 0, False)
            Prt.FixTitles("Εταιρεία                                |                        Ημ/νία                                         Ημέρες      Αξία    |", 1, True)
            Prt.FixTitles("Επώνυμο                       |Ονομα          |Πατρώνυμο      |Υπολ/σμου |Ειδικότητα        |Κέντρο Κόστους    |Μήνες   |Αποζημίωσης|", 2, True)
            Prt.Initprint(133, 3, 0, 0, True, True, False, "", "Sample Company", "")
            Prt.PictPages()
        Else
            ErrMess(18, "", "", 0)
        End If
        AdoRs.Close()
        AdoRs = Nothing

        On Error GoTo 0
        Exit Sub
Errorhandler:
        MsgBox(Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
        Resume Next
    End Sub

End Class
