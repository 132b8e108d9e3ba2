' A form for choosing a range of company codes, an optional code mask and a period, then
' rebuilding the records of type 8 for that month for the matching employees. The user fills
' Ccode(0) and Ccode(1) as the range ends and Ccode(2) as a mask, with Etos/Mon as the target year
' and month and Aetos/Amon as the start of the history range. F10 or the first toolbar button runs
' YpolAnadr. For each allowed company it deletes the month's rows, recalculates a Kinrec per
' employee, writes it back, and splits the totals across Pcode rows in proportion to past days. F3
' in a range box opens LbCompSrch, and SumOikAna_Activated picks up Gcode(0) through KeyPr when
' the form regains focus. RstRslt is shared by Ccode_Leave and YpolAnadr, so each must close it
' before the other can reopen it.
Imports ADODB
Imports Microsoft.VisualBasic.Compatibility.VB6
Friend Class SumOikAna
    Inherits System.Windows.Forms.Form
    Private RstRslt As New ADODB.Recordset
    ''' <summary>
    ''' This holds the last key handled by SumOikAna_KeyDown, or -1 once Activated has used an F3,
    ''' and Activated reads it.
    ''' </summary>
    Dim KeyPr As Short
    ''' <summary>
    ''' Filled by CountCtrls during Load and passed to the Lbmodule focus-movement calls on Enter,
    ''' Up and Down.
    ''' </summary>
    Dim FldCnt As Short
    ''' <summary>
    ''' Up and Down move focus only while this is True; it is set True on load and again after each
    ''' Enter.
    ''' </summary>
    Dim KeysEnable As Boolean
    ''' <summary>
    ''' Only the mask box selects its whole text on entry, so a typed mask replaces the asterisks.
    ''' </summary>
    Private Sub Ccode_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ccode.Enter
        Dim Index As Short = Ccode.GetIndex(eventSender)
        Select Case Index
            Case 2
                Ccode(2).SelectionStart = 0
                Ccode(2).SelectionLength = Ccode(2).MaxLength
        End Select
    End Sub

    ''' <summary>
    ''' Codes 0 and 1 are looked up to show the company name in Cepon; an unknown code clears both
    ''' boxes. The mask is trimmed and padded with asterisks to 10 characters, so "AB" becomes
    ''' "AB********".
    ''' </summary>
    Private Sub Ccode_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ccode.Leave
        ' RstRslt is set to Nothing during FormClosing, so Leave events raised while the form
        ' closes stop here instead of querying.
        If IsNothing(RstRslt) Then Exit Sub
        Dim Index As Short = Ccode.GetIndex(eventSender)
        Select Case Index
            Case 0, 1
                If Trim(Ccode(Index).Text) = "" Then
                    Cepon(Index).Text = ""
                Else
                    ' Uses the shared RstRslt, which must be closed again below so YpolAnadr and
                    ' later lookups can open it.
                    RstRslt.Open("Select Cepon From Company Where Ccode='" & SqlStr(Trim(Ccode(Index).Text)) & "'", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
                    If RstRslt.RecordCount > 0 Then
                        Cepon(Index).Text = RstRslt.Fields(0).Value
                    Else
                        Ccode(Index).Text = ""
                        Cepon(Index).Text = ""
                    End If
                    RstRslt.Close()
                End If
            Case 2
                Ccode(2).Text = Trim(Ccode(2).Text)
                Ccode(2).Text = Ccode(2).Text & New String("*", 10 - Len(Ccode(2).Text))
        End Select
    End Sub

    ''' <summary>
    ''' Sets the shared CompSel flag back to True (Load sets it False) and releases the recordset,
    ''' which makes Ccode_Leave a no-op from here on.
    ''' </summary>
    Private Sub SumOikAna_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        CompSel = True
        RstRslt = Nothing
    End Sub
    Private Sub Exodos()
        Me.Close()
    End Sub
    ''' <summary>
    ''' The box index is the fifth character of the button name, e.g. "Find1" gives 1; focusing that
    ''' box first lets the simulated F3 see a Ccode as ActiveControl and open the search form.
    ''' </summary>
    Private Sub Find_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Find.Click
        Dim Index As Short = CShort(Mid(eventSender.name, 5, 1))
        Ccode(Index).Focus()
        SumOikAna_KeyDown(Me, New System.Windows.Forms.KeyEventArgs(System.Windows.Forms.Keys.F3))
    End Sub
    ''' <summary>
    ''' Runs when the form regains focus, e.g. after LbCompSrch closes. If the last key was F3 in a
    ''' code box, the non-blank Gcode(0) is copied in and validated through Ccode_Leave, focus moves
    ''' from box 0 to 1 or otherwise to 2, and KeyPr becomes -1 so later activations don't repeat
    ''' this.
    ''' </summary>
    Private Sub SumOikAna_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
        If Me.WindowState = System.Windows.Forms.FormWindowState.Minimized Then Exit Sub
        Dim Index As Short
        If KeyPr = System.Windows.Forms.Keys.F3 AndAlso Strings.Left(Me.ActiveControl.Name, 5) = "Ccode" Then
            Index = Ccode.GetIndex(Me.ActiveControl)
            If Trim(Gcode(0)) <> "" Then
                Ccode(Index).Text = Trim(Gcode(0))
                Ccode_Leave(Ccode(Index), New System.EventArgs())
            End If
            If Index = 0 Then
                Ccode(1).Focus()
            Else
                Ccode(2).Focus()
            End If
            KeyPr = -1
        End If
        ' KeyPr is 0 after Load and also after Enter, Up, Down or F10, because those set KeyCode
        ' to False; the next activation then puts focus on Ccode(0).
        If KeyPr = 0 Then Ccode(0).Focus()
    End Sub
    ''' <summary>
    ''' Attached to every control in Load; clicking anything but a Find or Button control
    ''' reactivates the form so Activated runs.
    ''' </summary>
    Private Sub ForAll_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If Strings.Left(sender.Name, 4) <> "Find" And Not (TypeOf sender Is System.Windows.Forms.Button) Then Me.Activate()
    End Sub
    Private Sub Frm_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Click
        Me.Activate()
    End Sub
    ''' <summary>
    ''' Walks the tab order with GetNextControl to attach ForAll_Click to each control, positions
    ''' the form, and sets defaults: the mask is all asterisks (match all), the target period is the
    ''' year and month of Sdate, and the history range starts at month 1 of that year.
    ''' </summary>
    Private Sub SumOikAna_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim ctrki As Control
        Dim ctrlList As New List(Of System.Windows.Forms.Control)
        ctrki = Me.GetNextControl(Me, True)
        ctrlList.Add(ctrki)
        While Not (ctrki Is Nothing)
            ctrki = Me.GetNextControl(ctrki, True)
            If Not (ctrki Is Nothing) Then ctrlList.Add(ctrki)
        End While

        For Each controlli As System.Windows.Forms.Control In ctrlList
            AddHandler controlli.Click, AddressOf ForAll_Click
        Next
        ' The offsets are given in twips and converted to pixels.
        Me.Top = Support.TwipsToPixelsY(150)
        Me.Left = Support.TwipsToPixelsX(160)

        KeyPr = 0
        CompSel = False
        KeysEnable = True
        Call FixColors(Me)
        CountCtrls(Me, FldCnt)

        Ccode(2).Text = New String("*", Ccode(2).MaxLength)
        Etos.Text = Year(Sdate)
        Mon.Text = Month(Sdate)
        Aetos.Text = Etos.Text
        Amon.Text = " 1"
        Progbar.Minimum = 0
        Progbar.Value = 0
        ' A preselected company fills both range ends, and each is validated so its name appears.
        If Scomp <> "" Then
            Ccode(0).Text = Scomp
            Ccode_Leave(Ccode(0), New System.EventArgs())
            Ccode(1).Text = Scomp
            Ccode_Leave(Ccode(1), New System.EventArgs())
        End If

    End Sub
    ''' <summary>
    ''' Shift is the modifier part of KeyData (its upper bits divided by &amp;H10000), so any key
    ''' pressed with Shift, Ctrl or Alt skips the Select entirely. The final KeyCode is stored in
    ''' KeyPr for Activated.
    ''' </summary>
    Private Sub SumOikAna_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim KeyCode As Short = CShort(eventArgs.KeyCode)
        Dim Shift As Short = CShort(eventArgs.KeyData \ &H10000)
        Dim Index As Short
        If Shift = 0 Then
            Select Case KeyCode
                Case System.Windows.Forms.Keys.Enter
                    eventArgs.Handled = True
                    Call Lbmodule.KeyDown(Me, FldCnt, Me.ActiveControl.TabIndex, True)
                    ' Assigning False stores 0, which makes the next activation refocus Ccode(0).
                    KeyCode = False
                    KeysEnable = True
                Case System.Windows.Forms.Keys.Up
                    eventArgs.Handled = True
                    If KeysEnable = True Then
                        Call Lbmodule.KeyUp(Me, FldCnt, Me.ActiveControl.TabIndex, True)
                        KeyCode = False
                    End If
                Case System.Windows.Forms.Keys.Down
                    eventArgs.Handled = True
                    If KeysEnable = True Then
                        Call Lbmodule.KeyDown(Me, FldCnt, Me.ActiveControl.TabIndex, True)
                        KeyCode = False
                    End If
                Case System.Windows.Forms.Keys.Escape ' Esc για Εξοδο
                    eventArgs.Handled = True
                    Call Exodos()
                ' Only the two range boxes open the search form; KeyPr keeps F3 so Activated can
                ' copy the chosen code back.
                Case System.Windows.Forms.Keys.F3
                    eventArgs.Handled = True
                    If Strings.Left(Me.ActiveControl.Name, 5) = "Ccode" Then
                        Index = Ccode.GetIndex(Me.ActiveControl)
                        If Index <= 1 Then
                            LbCompSrch.MdiParent = Main
                            LbCompSrch.Show()
                        End If
                    End If
                Case System.Windows.Forms.Keys.F10
                    eventArgs.Handled = True
                    Call YpolAnadr()
                    KeyCode = False
                Case Else
            End Select
        End If
        KeyPr = KeyCode
    End Sub
    Private Sub Mon_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Mon.Enter
        Mon.SelectionStart = 0
        Mon.SelectionLength = Mon.MaxLength
    End Sub
    ''' <summary>
    ''' FixNumTxt normalises the text, then a month of 0 or above 12 falls back to the month of
    ''' Sdate.
    ''' </summary>
    Private Sub Mon_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Mon.Leave
        FixNumTxt(Mon, 0, False)
        If Val(Mon.Text) = 0 Or Val(Mon.Text) > 12 Then Mon.Text = Month(Sdate)
    End Sub
    Private Sub Amon_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Amon.Enter
        Amon.SelectionStart = 0
        Amon.SelectionLength = Amon.MaxLength
    End Sub

    ''' <summary>
    ''' Falls back to the month of Sdate, not to the " 1" set in Load.
    ''' </summary>
    Private Sub Amon_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Amon.Leave
        FixNumTxt(Amon, 0, False)
        If Val(Amon.Text) = 0 Or Val(Amon.Text) > 12 Then Amon.Text = Month(Sdate)
    End Sub

    Private Sub Etos_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Etos.Enter
        Etos.SelectionStart = 0
        Etos.SelectionLength = Etos.MaxLength
    End Sub

    ''' <summary>
    ''' Any year shorter than four characters falls back to the year of Sdate.
    ''' </summary>
    Private Sub Etos_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Etos.Leave
        FixNumTxt(Etos, 0, False)
        If Len(Trim(Etos.Text)) < 4 Then Etos.Text = Year(Sdate)
    End Sub
    Private Sub Aetos_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Aetos.Enter
        Aetos.SelectionStart = 0
        Aetos.SelectionLength = Aetos.MaxLength
    End Sub
    Private Sub Aetos_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Aetos.Leave
        FixNumTxt(Aetos, 0, False)
        If Len(Trim(Aetos.Text)) < 4 Then Aetos.Text = Year(Sdate)
    End Sub

    ''' <summary>
    ''' The action follows the button's position on its toolbar: position 0 sets PopSelected to 1
    ''' and runs the process, position 1 closes the form.
    ''' </summary>
    Private Sub Tools_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button1.Click, Button2.Click
        Dim Item As ToolStripItem = eventSender
        Select Case Item.Owner.Items.IndexOf(Item)
            Case 0
                PopSelected = Item.Owner.Items.IndexOf(Item) + 1
                YpolAnadr()
            Case 1
                Exodos()
            Case Else
        End Select
    End Sub

    ''' <summary>
    ''' Rebuilds the type 8 records for the chosen month, company by company, and then distributes
    ''' each employee's totals across Pcode rows. Any runtime error after the handler is set shows a
    ''' message and stops the whole run.
    ''' </summary>
    Private Sub YpolAnadr()
        Dim Lcodos As String
        Dim Ldate As String
        Dim mta As String
        Dim Med As String
        'UPGRADE_WARNING: Arrays in structure Kin may need to be initialized before they can be used. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="814DF224-76BD-4BB4-BFDE-A8A1607B17AD"'
        Dim Kin As Kinrec
        'UPGRADE_WARNING: Arrays in structure PinOld may need to be initialized before they can be used. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="814DF224-76BD-4BB4-BFDE-A8A1607B17AD"'
        Dim PinOld As Kinrec
        Dim Epil(2) As String
        Dim RstX As New ADODB.Recordset
        Dim RstA As New ADODB.Recordset
        Dim Xroma As Byte

        If Not Demo() Then Exit Sub
        Call Kin.Initialize()
        Call PinOld.Initialize()
        ' Parameters for the target year must be loaded before the lock check reads GlParam.
        Call Lbprog.LoadParam(CShort(Val(Etos.Text)))

        ' A global lock rejects any period at or before LockEtos/LockMon, unless either value is
        ' 0. With a lock of 2023/6, 2023/6 is rejected and 2023/7 is allowed.
        If (Val(Etos.Text) < GlParam.LockEtos Or Val(Etos.Text) = GlParam.LockEtos And Val(Mon.Text) <= GlParam.LockMon) And GlParam.LockEtos <> 0 And GlParam.LockMon <> 0 Then
            Call ErrMess(33, "", "", 0)
            GoTo ende
        End If
        On Error GoTo L0
        Epil(0) = Ccode(0).Text : Epil(1) = Ccode(1).Text : Epil(2) = Ccode(2).Text
        Call FixOria(Epil(0), Epil(1), Epil(2), 10)
        Lcodos = "Select Ccode,Cepon,ClockEtos,ClockMon From Company Where Ccode>='" & SqlStr(Epil(0)) & "' And Ccode<='" & SqlStr(Epil(1)) & "'"
        ' The Like filter is added only when the mask is not the ten-asterisk default.
        If Ccode(2).Text <> New String("*", 10) Then Lcodos = Lcodos & " And Ccode Like '" & SqlStr(Epil(2)) & "'"
        Lcodos = Lcodos & " Order By Ccode"
        RstX.Open(Lcodos, MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
        If RstX.RecordCount > 0 Then
            RstX.MoveFirst()
            Do
                ' A company is processed only when the target period is strictly after its own
                ' ClockEtos/ClockMon; otherwise a warning naming the company is shown and
                ' processing continues with the next company.
                If Val(Etos.Text) > RstX.Fields(2).Value Or Val(Etos.Text) = RstX.Fields(2).Value And Val(Mon.Text) > RstX.Fields(3).Value Then
                    Lcodos = "Select * From Ergaz Where Eoikodom=1 And Ccode='" & SqlStr(RstX.Fields(0).Value) & "' Order By Ccode,Ecode"
                    RstRslt.Open(Lcodos, MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
                    If RstRslt.RecordCount > 0 Then
                        RstRslt.MoveFirst()
                        ' The progress bar counts employees of the current company and is reset to
                        ' 0 after each company.
                        Progbar.Maximum = RstRslt.RecordCount
                        Do
                            Call LoadOneDates(RstRslt.Fields(0).Value, RstRslt.Fields(1).Value, CShort(Val(Etos.Text)), CByte(Val(Mon.Text)), mta, Ldate, Med)
                            ' The first four characters of mta are read as a year and the next two
                            ' as a month; the employee is handled only when that date is on or
                            ' before the target period. For example, "202303" qualifies for
                            ' 2023/5.
                            If (Val(Strings.Left(mta, 4)) < Val(Etos.Text) Or Val(Strings.Left(mta, 4)) = Val(Etos.Text) And Val(Mid(mta, 5, 2)) <= Val(Mon.Text)) And mta <> "" Then
                                ' Existing rows for this employee and month are deleted first, so
                                ' rerunning the same month replaces its results instead of adding
                                ' to them.
                                MisCon.Execute("Delete From Kins Where Ccode='" & SqlStr(RstRslt.Fields(0).Value) & "' And Ecode='" & SqlStr(RstRslt.Fields(1).Value) & "' And Ketos=" & CStr(Val(Etos.Text)) & " And Kmonth=" & CStr(Val(Mon.Text)) & " And Kapod=8", , CommandTypeEnum.adCmdText)
                                MisCon.Execute("Delete From KinsIst Where Ccode='" & SqlStr(RstRslt.Fields(0).Value) & "' And Ecode='" & SqlStr(RstRslt.Fields(1).Value) & "' And Ietos=" & CStr(Val(Etos.Text)) & " And Imonth=" & CStr(Val(Mon.Text)) & " And Iapod=8", , CommandTypeEnum.adCmdText)
                                MisCon.Execute("Delete From KinsAna Where Ccode='" & SqlStr(RstRslt.Fields(0).Value) & "' And Ecode='" & SqlStr(RstRslt.Fields(1).Value) & "' And Aetos=" & CStr(Val(Etos.Text)) & " And Amonth=" & CStr(Val(Mon.Text)) & " And Atype=1", , CommandTypeEnum.adCmdText)
                                Kin.Ketos = CShort(Val(Etos.Text))
                                Kin.Kmonth = CByte(Val(Mon.Text))
                                Kin.Kapod = 8
                                Call LoadKinErg(Kin, RstRslt, True, False, True, True, False)
                                Kin.KanEt(0) = CShort(Val(Aetos.Text))
                                Kin.KanEt(1) = CShort(Val(Etos.Text))
                                Kin.KanMon(0) = CByte(Val(Amon.Text))
                                ' The history range ends the month before the target. For target
                                ' month 1 this gives month 0, so the Oik query below takes the
                                ' earlier years up to their end and nothing from the target year.
                                Kin.KanMon(1) = CByte(Val(Mon.Text) - 1)
                                ' Assigning the structure copies array references, so PinOld's
                                ' scalars keep their pre-calculation values while its arrays are
                                ' replaced below with independent copies of the calculated ones;
                                ' later edits to PinOld therefore leave Kin unchanged.
                                PinOld = Kin
                                Call CalcAPI(Kin, False, False, False)
                                Call CalcKinSums(Kin)
                                PinOld.KergazAx = Kin.KergazAx.Clone()
                                PinOld.KergodAx = Kin.KergodAx.Clone()
                                PinOld.Kfmy = Kin.Kfmy.Clone()
                                ' Nothing is written for an employee whose days, Sapod and Skrat
                                ' are all zero.
                                If Kin.Khmeres <> 0 Or Kin.Sapod <> 0 Or Kin.Skrat <> 0 Then
                                    Call InsertBasics(Kin)
                                    Call UpdateKins(Kin)
                                    Call UpdateKinsIst(Kin)
                                    Call UpdateKinsAna(Kin, 1)
                                    MisCon.Execute("Delete From Oik Where Ccode='" & SqlStr(RstRslt.Fields(0).Value) & "' And Ecode='" & SqlStr(RstRslt.Fields(1).Value) & "' And Oetos=" & CStr(Val(Etos.Text)) & " And Omonth=" & CStr(Val(Mon.Text)) & " And Oapod=8", , CommandTypeEnum.adCmdText)
                                    MisCon.Execute("Delete From OikApd Where Ccode='" & SqlStr(RstRslt.Fields(0).Value) & "' And Ecode='" & SqlStr(RstRslt.Fields(1).Value) & "' And Aetos=" & CStr(Val(Etos.Text)) & " And Amonth=" & CStr(Val(Mon.Text)) & " And AapodType=8", , CommandTypeEnum.adCmdText)
                                    ' Sums per Pcode the four day columns plus 100 times the two
                                    ' Oprasth columns over Oapod=0 rows from KanEt(0)/KanMon(0) to
                                    ' KanEt(1)/KanMon(1) inclusive.
                                    RstA.Open("Select Pcode,Sum(Ohmeres1+Ohmeres2+Ohmeres3+Ohmeres4+(Oprasth1+Oprasth2)*100) From Oik Where Ccode='" & _
                                        SqlStr(Kin.Ccode) & "' And Ecode='" & SqlStr(Kin.Ecode) & "' And (Oetos>" & CStr(Kin.KanEt(0)) & " Or (Oetos=" & CStr(Kin.KanEt(0)) & " And Omonth>=" & _
                                        CStr(Kin.KanMon(0)) & ")) And (Oetos<" & CStr(Kin.KanEt(1)) & " Or (Oetos=" & CStr(Kin.KanEt(1)) & " And Omonth <=" & CStr(Kin.KanMon(1)) & ")) And Oapod=0 Group By Pcode", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
                                    If RstA.RecordCount > 0 Then
                                        Dim Sumaod As Integer = 0
                                        RstA.MoveFirst()
                                        Do
                                            Sumaod += RstA.Fields(1).Value
                                            RstA.MoveNext()
                                        Loop Until RstA.EOF
                                        ' A zero total would divide by zero, so no Pcode rows are
                                        ' written in that case.
                                        If Sumaod <> 0 Then
                                            RstA.MoveFirst()
                                            Do
                                                PinOld.Pcode = RstA.Fields(0).Value
                                                ' Each Pcode gets its share of the total. With
                                                ' weights 30 and 10 (Sumaod 40) and Kanadrom 1000,
                                                ' the shares are 750 and 250; each is rounded
                                                ' separately, so the shares can differ from the
                                                ' total by rounding.
                                                PinOld.Kanadrom = RoundNum(Kin.Kanadrom * (RstA.Fields(1).Value / Sumaod), 0)
                                                ' Only column 0 of both rows is scaled; the other
                                                ' columns keep the cloned full values.
                                                For Xroma = 0 To 1
                                                    PinOld.KergazAx(Xroma, 0) = RoundNum(Kin.KergazAx(Xroma, 0) * (RstA.Fields(1).Value / Sumaod), 0)
                                                    PinOld.KergodAx(Xroma, 0) = RoundNum(Kin.KergodAx(Xroma, 0) * (RstA.Fields(1).Value / Sumaod), 0)
                                                Next
                                                PinOld.KergazXart = RoundNum(Kin.KergazXart * (RstA.Fields(1).Value / Sumaod), 0)
                                                PinOld.KergazOga = RoundNum(Kin.KergazOga * (RstA.Fields(1).Value / Sumaod), 0)
                                                PinOld.KergodXart = RoundNum(Kin.KergodXart * (RstA.Fields(1).Value / Sumaod), 0)
                                                PinOld.KergodOga = RoundNum(Kin.KergodOga * (RstA.Fields(1).Value / Sumaod), 0)
                                                PinOld.Kfmy(0) = RoundNum(Kin.Kfmy(0) * (RstA.Fields(1).Value / Sumaod), 0)
                                                Call CalcMis(PinOld, 1, False, True, True)
                                                Call InsertOikBasics(PinOld)
                                                Call UpdateOikKins(PinOld)
                                                Call UpdateOikKinsApd(PinOld)
                                                RstA.MoveNext()
                                            Loop Until RstA.EOF
                                        End If
                                    End If
                                    RstA.Close()
                                End If
                            End If
                            Progbar.Value = Progbar.Value + 1
                            RstRslt.MoveNext()
                            ' Yields to the message loop every 25 employees so the progress bar
                            ' repaints during long runs.
                            If Progbar.Value Mod 25 = 0 Then Application.DoEvents()
                        Loop Until RstRslt.EOF
                    End If
                    ' Closed per company so the next company can reopen the shared recordset.
                    RstRslt.Close()
                Else
                    MsgBox("Δεν επιτρέπονται μεταβολές στο επιλεγμένο διάστημα." & ControlChars.NewLine & _
                    "Εταιρεία: " & RstX.Fields(0).Value & " " & RstX.Fields(1).Value, MsgBoxStyle.Exclamation, "ΠΡΟΣΟΧΗ")

                End If
                Progbar.Value = 0
                RstX.MoveNext()
            Loop Until RstX.EOF
        End If
        RstX.Close()
        RstX = Nothing
        RstA = Nothing
        Exit Sub
L0:
        ' One specific provider error number is reported through message 7; every other error
        ' shows its number and description.
        If Err.Number = &H80040E14 Then
            Call ErrMess(7, "", "", 0)
        Else
            MsgBox(Err.Number & " " & Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ !!!")
        End If
        ' RstRslt may have been left open mid-loop, and Ccode_Leave or a later run could not
        ' reopen it while it stays open.
        If Not IsNothing(RstRslt) AndAlso RstRslt.State <> ObjectStateEnum.adStateClosed Then RstRslt.Close()
        On Error GoTo 0
ende:
    End Sub

    ''' <summary>
    ''' Doubles single quotes for use inside quoted SQL literals, so "A'B" becomes "A''B"; appending
    ''' "" turns Nothing into an empty string.
    ''' </summary>
    Private Function SqlStr(ByVal Value As Object) As String
        Return Replace(Value & "", "'", "''")
    End Function
End Class
