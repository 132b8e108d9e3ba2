' Collects a company range, a branch (Ycode) range and an employee range, each with a fixed-width
' '*' pattern, plus a date window. It then either fills the shared Ent* values and opens an Entypa
' window, or passes everything to PrtKatProsop. One recordset, RstRslt, serves every lookup: each
' handler opens it, reads it and closes it before returning. The Leave handlers fill in
' descriptions and pad the patterns, and FixAll then enables or clears the dependent fields. An F3
' search form returns its pick through Gcode when this form is activated again, and KeyPr records
' which key started that search.
Imports ADODB
Partial Public Class PrtKatPros
    ' Ικανότητα Πίνακα Προσωπικού και επιλογή υποκαταστημάτων
    Dim RstRslt As New ADODB.Recordset
    ''' <summary>
    ''' KeyPr holds the last key code that KeyDown passed through. It is 0 after navigation keys,
    ''' F10 or Load, and F4 after the selection list. Activated reads it: F3 means a pick is waiting
    ''' in Gcode, and 0 sends focus to Ccode(0). CountCtrls fills FldCnt in Load, and KeyDown passes
    ''' it to Lbmodule for navigation.
    ''' </summary>
    Dim KeyPr, FldCnt As Short
    ''' <summary>
    ''' PrtData builds its queries in this field. Epilbut_Click declares a local of the same name
    ''' instead.
    ''' </summary>
    Dim Sql As String
    ''' <summary>
    ''' Doubles each single quote so the value can sit inside a '...' SQL literal. For example, AB'C
    ''' becomes AB''C.
    ''' </summary>
    Private Function SqlStr(ByVal Value As String) As String
        Return Replace(Value, "'", "''")
    End Function
    ''' <summary>
    ''' Only the pattern box (index 2) selects its whole text on entry, so typing replaces the '*'
    ''' padding at once.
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
    ''' For the from/to boxes (0, 1), the company code is resolved to Cepon from Company. An unknown
    ''' code clears both the code and its description, and a blank code clears only the description.
    ''' The pattern box is padded instead. FixAll then runs in every case because the company range
    ''' may have changed.
    ''' </summary>
    Private Sub Ccode_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ccode.Leave
        If IsNothing(RstRslt) Then Exit Sub
        Dim Index As Short = Ccode.GetIndex(eventSender)
        Select Case Index
            Case 0, 1
                If Trim(Ccode(Index).Text) = "" Then
                    Cepon(Index).Text = ""
                Else
                    ' A static cursor gives a usable RecordCount for the existence test. The
                    ' recordset is closed right after the read so the next lookup can reopen it.
                    RstRslt.Open("Select Cepon From Company Where Ccode='" & SqlStr(Trim(Ccode(Index).Text)) & "'", MisCon, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockReadOnly)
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
                ' Right-pads the pattern to 10 characters with '*'. For example, "AB" becomes
                ' "AB********", and an empty box becomes all stars, which means no filter.
                Ccode(2).Text = Ccode(2).Text & New String("*", 10 - Len(Ccode(2).Text))
        End Select
        fixall()
    End Sub
    ''' <summary>
    ''' Lists the employees of company Ccode(0) who are active on Sdate, filtered by the branch
    ''' range and pattern. It hands them to Lbscroll as a '|'-separated list to pick from.
    ''' </summary>
    Private Sub Epilbut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Epilbut.Click
        Dim Colrec, Mtop As Short
        Dim AllMem, Sql As String
        AllMem = ""
        ' An employee counts as active on a date when some ErgDates row has Dpros on or before it
        ' and Dapol blank or on or after it. Dates are stored as yyyyMMdd strings, so string
        ' comparison gives chronological order.
        Sql = "Select Eepon,Eonoma From Ergaz " _
            & "Where Ergaz.EypalOrom<=2 And Ergaz.Eoikodom=0 And Ergaz.EapodType2<>2 And " _
            & "Exists (Select Ccode From ErgDates Where ((Ltrim(Dapol)='' Or Dapol>='" _
                    & Format$(Sdate, "yyyyMMdd") & "') And Dpros<='" _
                    & Format$(Sdate, "yyyyMMdd") & "') And ErgDates.Ccode=Ergaz.Ccode And ErgDates.Ecode=Ergaz.Ecode) "
        Sql &= "And Ccode='" & SqlStr(Trim(Ccode(0).Text)) & "'" ' Από Εταιρεία= Έως Εταιρεία
        ' When MetDik is unchecked, employees with EergTyp = 1 are left out. PrtData applies the
        ' same rule.
        If MetDik.CheckState = Windows.Forms.CheckState.Unchecked Then Sql &= " And EergTyp<>1"
        ' A branch pattern of exactly "****" counts as no pattern, so the LIKE clause is added
        ' only for a real pattern.
        If Ycode(0).Text <> "" Or Ycode(1).Text <> "" Or (Ycode(2).Text <> "" And Ycode(2).Text <> StrDup(4, "*")) Then
            If Trim(Ycode(0).Text) <> "" Then Sql &= " And Ergaz.Eypo>='" & SqlStr(Trim(Ycode(0).Text)) & "'"
            If Trim(Ycode(1).Text) <> "" Then Sql &= " And Ergaz.Eypo<='" & SqlStr(Trim(Ycode(1).Text)) & "'"
            ' Each '*' becomes the SQL wildcard '%'. For example, "A1**" turns into LIKE 'A1%%',
            ' which matches any Eypo starting with A1.
            If Ycode(2).Text <> "" And Ycode(2).Text <> StrDup(4, "*") Then Sql &= " And Ergaz.Eypo Like '" & SqlStr(Replace(Trim(Ycode(2).Text), "*", "%")) & "'"
        End If
        Sql &= " Order By Ergaz.Ccode,Ergaz.Eypo,Ergaz.Eepon,Ergaz.Eonoma"
        RstRslt.Open(Sql, MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
        If RstRslt.RecordCount > 0 Then
            RstRslt.MoveFirst()
            Do While Not RstRslt.EOF
                ' Each row adds "Eepon Eonoma|" to the list. An empty result shows no list.
                AllMem &= Trim(RstRslt.Fields(0).Value) & " " & Trim(RstRslt.Fields(1).Value) & "|"
                RstRslt.MoveNext()
            Loop
        End If
        RstRslt.Close()
        If AllMem <> "" Then
            Lbscroll.MdiParent = Main : Lbscroll.Show()
            ' Centres the list in the main client area. For example, a width of 1000 and a list
            ' width of 400 give Colrec = 300.
            Colrec = (MainClWid - Lbscroll.Width) / 2
            Mtop = (MainClHei - Lbscroll.Height) / 2
            Lbscroll.InitScroll(Colrec, Mtop, "Επιλογή Εργαζομένων", AllMem, True)
        End If
        ' F4 keeps the next Activated from treating this as a returning F3 search or refocusing
        ' Ccode(0).
        KeyPr = System.Windows.Forms.Keys.F4
    End Sub
    Private Sub PrtFoto_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles PrtFoto.CheckStateChanged
        ' The A3 option applies only to the printed form. The toolbar item at index 1, which the
        ' click handler uses for electronic sending, is hidden while PrtFoto is checked.
        PaperA3.Enabled = PrtFoto.CheckState = Windows.Forms.CheckState.Checked
        Tools.Items.Item(1).Visible = PrtFoto.CheckState = Windows.Forms.CheckState.Unchecked
    End Sub
    Private Sub SymplPin_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SymplPin.CheckStateChanged
        ' SymplPin(0) and SymplPin(1) are mutually exclusive. Unchecking the other box raises this
        ' event again for that index, which now finds itself unchecked and only recomputes the
        ' dependent state. Checking either box forces PinEid to index 1, and MetApod is enabled
        ' only with box 0.
        Dim Index As Short = SymplPin.GetIndex(eventSender)
        If Index = 0 Then
            If SymplPin(0).CheckState = Windows.Forms.CheckState.Checked Then SymplPin(1).CheckState = Windows.Forms.CheckState.Unchecked
        End If
        If Index = 1 Then
            If SymplPin(1).CheckState = Windows.Forms.CheckState.Checked Then SymplPin(0).CheckState = Windows.Forms.CheckState.Unchecked
        End If
        MetApod.Enabled = SymplPin(0).CheckState = Windows.Forms.CheckState.Checked
        If SymplPin(0).CheckState = Windows.Forms.CheckState.Checked Or SymplPin(1).CheckState = Windows.Forms.CheckState.Checked Then PinEid.SelectedIndex = 1
    End Sub
    Private Sub WrtOrar_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles WrtOrar.CheckStateChanged
        If WrtOrar.CheckState = Windows.Forms.CheckState.Unchecked _
            Then WrtOrar.Text = "Εγγραφή ωραρίου εργαζομένου στην ηλεκτρονική αποστολή" _
            Else WrtOrar.Text = "Αποστολή ωραρίου με συνημμένο αρχείο"
    End Sub
    Private Sub Ycode_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ycode.Enter
        Dim Index As Short = Ycode.GetIndex(eventSender)
        Select Case Index
            Case 2
                Ycode(2).SelectionStart = 0
                Ycode(2).SelectionLength = Ycode(2).MaxLength
        End Select
    End Sub
    Private Sub Ecode_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ecode.Enter
        Dim Index As Short = Ecode.GetIndex(eventSender)
        Select Case Index
            Case 2
                Ecode(2).SelectionStart = 0
                Ecode(2).SelectionLength = Ecode(2).MaxLength
        End Select
    End Sub
    ''' <summary>
    ''' Branch codes are looked up within company Ccode(0). A blank from/to box exits before FixAll,
    ''' unlike Ccode_Leave. An unknown code clears both the code and its description, and the
    ''' pattern box is padded to 4 characters.
    ''' </summary>
    Private Sub Ycode_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ycode.Leave
        If IsNothing(RstRslt) Then Exit Sub
        Dim Index As Short = Ycode.GetIndex(eventSender)
        Select Case Index
            Case 0, 1
                If Trim(Ycode(Index).Text) = "" Then
                    Yaddr(Index).Text = ""
                    Exit Sub
                Else
                    RstRslt.Open("Select Yaddr From Ypo Where Ccode='" & SqlStr(Trim(Ccode(0).Text)) & "' And Ycode='" & SqlStr(Trim(Ycode(Index).Text)) & "'", MisCon, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockReadOnly)
                    If RstRslt.RecordCount > 0 Then
                        Yaddr(Index).Text = RstRslt.Fields(0).Value
                    Else
                        Ycode(Index).Text = ""
                        Yaddr(Index).Text = ""
                    End If
                    RstRslt.Close()
                End If
            Case 2
                Ycode(2).Text = Trim(Ycode(2).Text)
                Ycode(2).Text = Ycode(2).Text & New String("*", 4 - Len(Ycode(2).Text))
        End Select
        fixall()
    End Sub
    ''' <summary>
    ''' Employee codes are looked up within company Ccode(0), and the description joins Eepon and
    ''' Eonoma. A blank box returns early, skipping FixAll, and the pattern is padded to 10
    ''' characters.
    ''' </summary>
    Private Sub Ecode_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ecode.Leave
        If IsNothing(RstRslt) Then Exit Sub
        Dim Index As Short = Ecode.GetIndex(eventSender)
        Select Case Index
            Case 0, 1
                If Trim(Ecode(Index).Text) = "" Then
                    Eepon(Index).Text = ""
                    Exit Sub
                Else
                    RstRslt.Open("Select Eepon,Eonoma From Ergaz Where Ccode='" & SqlStr(Trim(Ccode(0).Text)) & "' And Ecode='" & SqlStr(Trim(Ecode(Index).Text)) & "'", MisCon, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockReadOnly)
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
        FixAll()
    End Sub
    Private Sub PrtKatPros_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' CompSel is set back to True because Load cleared it. Setting RstRslt to Nothing makes
        ' later Leave events exit at their first check.
        CompSel = True
        RstRslt = Nothing
    End Sub
    Private Sub Exodos()
        Me.Close()
    End Sub
    Private Sub Find_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Find.Click
        ' The index is taken from the fifth character of the button name. For example, "Find3"
        ' gives 3, which maps to Ycode(1): 0–1 are companies, 2–3 branches and 4–5 employees. The
        ' matching box gets focus first because the F3 handler chooses the search form from the
        ' active control's name.
        Dim Index As Short = CShort(Mid(eventSender.name, 5, 1))
        If Index <= 1 Then
            Ccode(Index).Focus()
            PrtKatPros_KeyDown(Me, New KeyEventArgs(Windows.Forms.Keys.F3))
        End If
        If Index = 2 Or Index = 3 Then
            Ycode(Index - 2).Focus()
            PrtKatPros_KeyDown(Me, New KeyEventArgs(Windows.Forms.Keys.F3))
        End If
        If Index >= 4 Then
            Ecode(Index - 4).Focus()
            PrtKatPros_KeyDown(Me, New KeyEventArgs(Windows.Forms.Keys.F3))
        End If
    End Sub
    ''' <summary>
    ''' When a search form opened by F3 closes and this form is activated again, the pick is read
    ''' from Gcode. Gcode(0) holds a company code. Gcode(5) holds a 10-character company and then a
    ''' 4-character branch, and Gcode(11) holds a 10-character company and then a 10-character
    ''' employee. A branch or employee pick is used only when its company equals Ccode(0).
    ''' </summary>
    Private Sub PrtKatPros_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
        If Me.WindowState = Windows.Forms.FormWindowState.Minimized Then Exit Sub
        If KeyPr = System.Windows.Forms.Keys.F3 Then
            Dim Index As Short
            Dim ErCtl As String
            ErCtl = Microsoft.VisualBasic.Left(Me.ActiveControl.Name, 5)
            If ErCtl = "Ccode" Then
                Index = Ccode.GetIndex(Me.ActiveControl)
                If Trim(Gcode(0)) <> "" Then
                    Ccode(Index).Text = Trim(Gcode(0))
                    ' The Leave handler is called directly to resolve the description and run
                    ' FixAll, as if the user had tabbed out.
                    Ccode_Leave(Ccode(Index), New System.EventArgs())
                End If
                ' Focus moves forward from the from-box to the to-box, and from the to-box to the
                ' pattern box.
                If Index = 0 Then Ccode(1).Focus() Else Ccode(2).Focus()
            End If
            If ErCtl = "Ycode" Then
                Index = Ycode.GetIndex(Me.ActiveControl)
                If Trim(Microsoft.VisualBasic.Left(Gcode(5), 10)) = Trim(Ccode(0).Text) Then
                    Ycode(Index).Text = Trim(Microsoft.VisualBasic.Mid(Gcode(5), 11, 4))
                    Ycode_Leave(Ycode(Index), New System.EventArgs())
                    If Index = 0 Then Ycode(1).Focus() Else Ycode(2).Focus()
                End If
            End If
            If ErCtl = "Ecode" Then
                Index = Ecode.GetIndex(Me.ActiveControl)
                If Trim(Microsoft.VisualBasic.Left(Gcode(11), 10)) = Trim(Ccode(0).Text) Then
                    Ecode(Index).Text = Trim(Microsoft.VisualBasic.Mid(Gcode(11), 11, 10))
                    Ecode_Leave(Ecode(Index), New System.EventArgs())
                    If Index = 0 Then Ecode(1).Focus() Else Ecode(2).Focus()
                End If
            End If
            KeyPr = -1 ' The pick is taken once, not again at a later activation.
        End If
        ' KeyPr is 0 after Load, PrtData, Enter, Up, Down or F10, so activation then puts focus on
        ' the first company box.
        If KeyPr = 0 Then Ccode(0).Focus()
    End Sub
    ''' <summary>
    ''' Load attaches this to every control. A click activates the form unless the sender's name
    ''' starts with "Find" or the sender is a Button; only the Find check depends on the name.
    ''' </summary>
    Private Sub ForAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If Microsoft.VisualBasic.Left(CType(sender, Object).Name, 4) <> "Find" And TypeOf (sender) IsNot Button Then Activate()
    End Sub
    Private Sub Frm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Click
        Activate()
    End Sub
    Private Sub PrtKatPros_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Load
        ' ForAll_Click για το active 
        Dim CtrlList As New List(Of Control)
        ' GetNextControl walks the tab order through nested controls too. The first control is
        ' added before the loop, and the final Nothing that ends the walk is not added.
        Dim Ctrl As Control = Me.GetNextControl(Me, True)
        CtrlList.Add(Ctrl)
        Do While Not (Ctrl Is Nothing)
            Ctrl = Me.GetNextControl(Ctrl, True)
            If Ctrl IsNot Nothing Then CtrlList.Add(Ctrl)
        Loop
        For Each Ctrl In CtrlList
            AddHandler Ctrl.Click, AddressOf ForAll_Click
        Next
        ' Τέλος ForAll_Click για το active
        Me.Top = Microsoft.VisualBasic.Compatibility.VB6.Support.TwipsToPixelsY(150)
        Me.Left = Microsoft.VisualBasic.Compatibility.VB6.Support.TwipsToPixelsX(160)
        ' KeyPr = 0 makes the first Activated put focus on Ccode(0).
        KeyPr = 0
        CompSel = False
        ScrStr = ""
        LoadPrtImages(Me, 4, ImgLst, Tools)
        fixcolors(Me)
        CountCtrls(Me, FldCnt)
        Warn.BackColor = System.Drawing.ColorTranslator.FromOle(&H80FFFF)
        ' All three pattern boxes start full of '*', which every query treats as no filter.
        Ccode(2).Text = New String("*", Ccode(2).MaxLength)
        Ycode(2).Text = New String("*", Ycode(2).MaxLength)
        Ecode(2).Text = New String("*", Ecode(2).MaxLength)
        ' A preselected company Scomp goes into both the from and to boxes. Ccode_Leave then
        ' resolves each one and runs FixAll, which enables the branch and employee fields because
        ' from equals to.
        If Scomp <> "" Then
            Ccode(0).Text = Scomp
            Ccode_Leave(Ccode(0), New System.EventArgs())
            Ccode(1).Text = Scomp
            Ccode_Leave(Ccode(1), New System.EventArgs())
        End If
        'Κείμενο στην Ειδική Θεώρηση
        PrtApod.CheckState = Windows.Forms.CheckState.Checked
        PinEid.SelectedIndex = 0
        fixall()
    End Sub
    Private Sub PrtKatPros_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        ' Dividing KeyData by &H10000 keeps only the modifier bits above the key code, so the keys
        ' below are handled only when no Shift, Ctrl or Alt is held.
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        If Shift = 0 Then
            Select Case KeyCode
                Case Windows.Forms.Keys.Return 'Enter
                    eventArgs.Handled = True
                    ' Enter and Down move forward, and Up moves back, through Lbmodule using
                    ' FldCnt and the current tab index. Setting KeyCode to 0 stores 0 in KeyPr.
                    Lbmodule.KeyDown(Me, FldCnt, Me.ActiveControl.TabIndex, True)
                    KeyCode = 0
                Case Windows.Forms.Keys.Up
                    eventArgs.Handled = True
                    Lbmodule.KeyUp(Me, FldCnt, Me.ActiveControl.TabIndex, True)
                    KeyCode = 0
                Case Windows.Forms.Keys.Down
                    eventArgs.Handled = True
                    Lbmodule.KeyDown(Me, FldCnt, Me.ActiveControl.TabIndex, True)
                    KeyCode = 0
                Case System.Windows.Forms.Keys.Escape
                    eventArgs.Handled = True
                    Exodos()
                Case System.Windows.Forms.Keys.F3
                    eventArgs.Handled = True
                    Dim ErCtl As String
                    ' The search form is chosen from the first five letters of the active
                    ' control's name. For branches and employees, only the from/to boxes (index 0,
                    ' 1) open one; the pattern box does not. KeyPr stays F3 so Activated collects
                    ' the pick.
                    ErCtl = Microsoft.VisualBasic.Left(Me.ActiveControl.Name, 5)
                    If ErCtl = "Ccode" Then
                        LbCompSrch.MdiParent = Main : LbCompSrch.Show() ' <F3> click
                    End If
                    If ErCtl = "Ycode" Then
                        If Ycode.GetIndex(Me.ActiveControl) <= 1 Then
                            YpoSrch.MdiParent = Main : YpoSrch.Show()  ' <F3> click
                        End If
                    End If
                    If ErCtl = "Ecode" Then
                        If Ecode.GetIndex(Me.ActiveControl) <= 1 Then
                            ErgSrch.MdiParent = Main : ErgSrch.Show()  ' <F3> click
                        End If
                    End If
                Case System.Windows.Forms.Keys.F6
                    eventArgs.Handled = True
                    ' F6 runs the employee selection list only while Epilbut is enabled, which
                    ' FixAll allows only for a single company.
                    If Epilbut.Enabled Then Epilbut_Click(Epilbut, New System.EventArgs())
                Case System.Windows.Forms.Keys.F10
                    eventArgs.Handled = True
                    ' PopSelected = 1 marks on-screen output, which PrtData turns into EntShow.
                    PopSelected = 1
                    PrtData()
                    KeyCode = 0
            End Select
        End If
        KeyPr = KeyCode
    End Sub
    Private Sub Cal_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Cal.Click
        ' The calendar dialog leaves its chosen date in Wdate. After it is copied into the date
        ' box, focus moves to the second date box, or from the second to the first remarks box.
        Dim Index As Short = Cal.GetIndex(eventSender)
        Lbcalendar.ShowDialog()
        HmPros(Index).Text = Wdate
        HmPros(Index).Focus()
        If Index = 0 Then HmPros(Index + 1).Focus() Else Parat(0).Focus()
    End Sub
    ''' <summary>
    ''' Converts the date boxes, normalises the three code ranges with FixOria, and can stop if any
    ''' active employee lacks an ErgRest row. With PrtFoto checked, it fills the Ent* values and
    ''' opens an Entypa window. Otherwise, it passes all parameters to PrtKatProsop.
    ''' </summary>
    Private Sub PrtData()
        Dim E4(2) As String
        Dim At4(2) As String
        Dim Pd1(2) As String
        Dim HmDat(2) As String
        Dim I As Integer
        Dim BufStr As String
        Dim Rslt As New Entypa
        On Error GoTo Erreikona
        KeyPr = 0
        ' Date boxes hold dd/MM/yyyy text. Mid at 7, 4 and 1 rearranges it into yyyyMMdd so it
        ' compares as a string with the stored dates, and a blank box stays "".
        HmDat(0) = Trim(Mid(HmPros(0).Text, 7, 4) & Mid(HmPros(0).Text, 4, 2) & Mid(HmPros(0).Text, 1, 2))
        HmDat(1) = Trim(Mid(HmPros(1).Text, 7, 4) & Mid(HmPros(1).Text, 4, 2) & Mid(HmPros(1).Text, 1, 2))
        HmDat(2) = Trim(Mid(HmPros(1).Text, 7, 4) & Mid(HmPros(1).Text, 4, 2) & Mid(HmPros(1).Text, 1, 2))
        ' With no reference date, the active-employee test uses Sdate in the same yyyyMMdd form.
        If HmDat(2) = "" Then HmDat(2) = Format(Sdate, "yyyyMMdd")
        E4(0) = Ccode(0).Text : E4(1) = Ccode(1).Text
        E4(2) = Ccode(2).Text
        ' Each range is passed with its pad width: 10 for company, 4 for branch and 10 for
        ' employee. These match the Leave handlers' padding and the all-star checks below.
        FixOria(E4(0), E4(1), E4(2), 10)
        'Περιοχή Κατηγορίας (Πίνακας)
        Pd1(0) = Ycode(0).Text : Pd1(1) = Ycode(1).Text
        Pd1(2) = Ycode(2).Text
        FixOria(Pd1(0), Pd1(1), Pd1(2), 4)
        'AT(Ταυτοτικός αριθμός εργαζόμενου)
        At4(0) = Ecode(0).Text : At4(1) = Ecode(1).Text
        At4(2) = Ecode(2).Text
        FixOria(At4(0), At4(1), At4(2), 10)
        If MsgBox("Θέλετε έλεγχο ηλεκτρονικών στοιχείων εργαζομένων;", MsgBoxStyle.YesNo + MsgBoxStyle.Information, "ΠΡΟΣΟΧΗ") = MsgBoxResult.Yes Then
            BufStr = ""
            ' Lists employees in the company range who are active on HmDat(2) and have no ErgRest
            ' row. If any exist, they are shown and the Exit Sub at the message stops before any
            ' output, without clearing ScrStr.
            Sql = "Select Ecode,Eepon,Eonoma From Ergaz " _
                            & "Where Ecode Not In (Select Ecode From ErgRest Where ErgRest.Ccode=Ergaz.Ccode And ErgRest.Ecode=Ergaz.Ecode) And " _
                    & "Ergaz.Eoikodom=0 And Ergaz.EypalOrom<=2 And Ergaz.Ccode>='" & SqlStr(Trim(E4(0))) _
                            & "' And Ergaz.Ccode<='" & SqlStr(Trim(E4(1))) & "' And " _
                    & "Exists (Select Ccode From ErgDates Where ((Ltrim(Dapol)='' Or Dapol>='" _
                    & SqlStr(HmDat(2)) & "') And Dpros<='" _
                    & SqlStr(HmDat(2)) & "') And ErgDates.Ccode=Ergaz.Ccode And ErgDates.Ecode=Ergaz.Ecode)"
            ' The company pattern is added only when it is not all stars. This part passes the
            ' value to LIKE without turning '*' into '%'.
            If E4(2) <> StrDup(10, "*") Then Sql &= " And Ergaz.Ccode Like '" & SqlStr(Trim(E4(2))) & "'" ' Εταιρεία
            RstRslt.Open(Sql, MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
            If RstRslt.RecordCount > 0 Then
                RstRslt.MoveFirst()
                Do While Not RstRslt.EOF
                    BufStr &= Trim(RstRslt.Fields(0).Value) & " " & Trim(RstRslt.Fields(1).Value) & " " & Trim(RstRslt.Fields(2).Value) & vbCrLf
                    RstRslt.MoveNext()
                Loop
            End If
            RstRslt.Close()
            If BufStr <> "" Then MsgBox("Οι παρακάτω εργαζόμενοι δεν έχουν ηλεκτρονικά στοιχεία." & vbCrLf & BufStr, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ") : Exit Sub
        End If
        If PrtFoto.CheckState = Windows.Forms.CheckState.Checked Then
            EntSel = 6
            EntApodoxes = PrtApod.CheckState = Windows.Forms.CheckState.Checked
            EntAnt = 1
            ' EntShow is True only when PopSelected = 1, that is, output to the screen.
            EntShow = PopSelected = 1
            EntPdf = False ' no pdf
            EntEmail = 0    ' no email
            EntEtos(0) = 0
            EntApo = 0  'Ημερολογιακό Έτος
            EntEos = 0
            EntAnal = False
            EntDik = MetDik.CheckState = Windows.Forms.CheckState.Checked
            EntChgPg = False
            EntProst(0) = 0
            EntProst(1) = 0
            EntYpo = "" : EntRec = "" : EntRst = ""
            EntDates(0) = HmDat(0)
            EntDates(1) = HmDat(1)
            EntPar(0) = Parat(0).Text
            EntPar(1) = Parat(1).Text
            EntPrtGen = PrtErgo.CheckState = Windows.Forms.CheckState.Checked
            EntA3 = PaperA3.CheckState = Windows.Forms.CheckState.Checked
            'Φιάξιμο Select
            Sql = "Select Ergaz.Ccode,Ergaz.Ecode,(Select Dpros From ErgDates " _
                & "Where ErgDates.Ccode=Ergaz.Ccode And ErgDates.Ecode=Ergaz.Ecode And ((Ltrim(Dapol)='' Or Dapol>='" _
                        & SqlStr(HmDat(2)) & "') And Dpros<='" _
                        & SqlStr(HmDat(2)) & "')) As Pros " _
                & "From Ergaz Inner Join Company On Ergaz.Ccode=Company.Ccode " _
                & "Where Company.Cactive=1 And Ergaz.Eoikodom=0 And Ergaz.EypalOrom<=2 And Ergaz.Ccode>='" & SqlStr(Trim(E4(0))) _
                & "' And Ergaz.Ccode<='" & SqlStr(Trim(E4(1))) & "' And Ergaz.Ecode>='" & SqlStr(At4(0)) _
                & "' And Ergaz.Ecode<='" & SqlStr(At4(1)) & "' And Ergaz.Eypo>='" & SqlStr(Pd1(0)) _
                & "' And Ergaz.Eypo<='" & SqlStr(Pd1(1)) & "' And " _
                & "Exists (Select Ccode From ErgDates Where ((Ltrim(Dapol)='' Or Dapol>='" _
                & SqlStr(HmDat(2)) & "') And Dpros<='" _
                & SqlStr(HmDat(2)) & "') And ErgDates.Ccode=Ergaz.Ccode And ErgDates.Ecode=Ergaz.Ecode)"
            If (E4(2) <> StrDup(10, "*")) Then Sql = Sql & " And Ergaz.Ccode Like '" & SqlStr(Trim(E4(2))) & "'" 'Εταιρεία
            If (At4(2) <> StrDup(10, "*")) Then Sql = Sql & " And Ergaz.Ecode Like '" & SqlStr(Trim(At4(2))) & "'" 'AT Εργαζόμενου
            If (Pd1(2) <> StrDup(4, "*")) Then Sql = Sql & " And Ergaz.Eypo Like '" & SqlStr(Trim(Pd1(2))) & "'" 'Κωδικός Υποκ/τος
            If MetDik.CheckState = Windows.Forms.CheckState.Unchecked Then Sql &= " And EergTyp<>1"
            Sql = Sql & " Order By Ergaz.Ccode,Ergaz.Eypo,Ergaz.Eepon,Ergaz.Eonoma"
            RstRslt.Open(Sql, MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
            If RstRslt.RecordCount > 0 Then
                RstRslt.MoveFirst()
                I = 1
                ' EntRst starts as "Erg" when any employee-level narrowing is in effect: a ScrStr
                ' selection, a date, employee bounds or pattern, or a branch range or pattern.
                ' Otherwise, a single branch gives "Ypo" plus the code padded to 4, for example
                ' "A1" becomes "YpoA1  ". In any other case it stays empty.
                If ScrStr <> "" Or HmDat(0) <> "" Or HmDat(1) <> "" Or Trim(Ecode(0).Text) <> "" Or Trim(Ecode(1).Text) <> "" Or Trim(Ecode(2).Text) <> StrDup(10, "*") _
                    Or (Trim(Ycode(0).Text) <> Trim(Ycode(1).Text) Or Ycode(2).Text <> StrDup(4, "*")) Then
                    EntRst = "Erg"
                ElseIf Trim(Ycode(0).Text) = Trim(Ycode(1).Text) And Trim(Ycode(0).Text) <> "" Then
                    EntRst = "Ypo" & Ycode(0).Text & StrDup(4 - Len(Ycode(0).Text), " ")
                End If
                Do While Not RstRslt.EOF
                    If Ccode(0).Text = Ccode(1).Text And Trim(Ccode(0).Text) <> "" Then 'όταν δίνει εταιρία πρέπει να δίνει υποκατάστημα
                        'Αν πληρονται τα κογκιτιονς για select υπαλληλους
                        If ScrStr <> "" Or HmDat(0) <> "" Or HmDat(1) <> "" Or Trim(Ecode(0).Text) <> "" Or Trim(Ecode(1).Text) <> "" Or Trim(Ecode(2).Text) <> StrDup(10, "*") _
                            Or (Trim(Ycode(0).Text) <> Trim(Ycode(1).Text) Or Ycode(2).Text <> StrDup(4, "*")) Then
                            'Αν διαβάζει με βάση τη σειρά της ιστορικής μεθόδου και το πεδίο είναι 1
                            If (Mid(ScrStr, I, 1) = "1" And ScrStr <> "" Or ScrStr = "") _
                                And ((RstRslt.Fields(2).Value >= HmDat(0) And RstRslt.Fields(2).Value <= HmDat(1) And HmDat(0) <> "" And HmDat(1) <> "") _
                                    Or (HmDat(0) = "" And HmDat(1) = "")) Then
                                ' Each employee code takes a 10-character slot, so EntRst is a
                                ' prefix followed by fixed-width codes.
                                EntRst &= RstRslt.Fields(1).Value & Space(10 - Len(RstRslt.Fields(1).Value))  'AT Υπαλλήλου
                            End If
                            I += 1
                        End If
                    End If
                    ' EntRec collects each company code once, padded to 10, for example "C1"
                    ' becomes "C1" plus 8 spaces. The InStr test skips codes already present.
                    If InStr(1, EntRec, RstRslt.Fields(0).Value & Space(10 - Len(RstRslt.Fields(0).Value))) = 0 Then
                        EntRec &= RstRslt.Fields(0).Value & Space(10 - Len(RstRslt.Fields(0).Value))
                    End If
                    RstRslt.MoveNext()
                Loop
            Else
                ' With no rows, EntRec and EntRst stay empty, so Entypa is not shown.
                ErrMess(18, "", "", 0)
            End If
            RstRslt.Close()
            If EntRec <> "" Or EntRst <> "" Then
                Rslt.MdiParent = Main : Rslt.Show()
            End If
        Else
            ' The electronic path passes the raw bounds and patterns, the reference date, the
            ' HmPros(2) text and flags. PinEid's index is shifted down by one.
            PrtKatProsop(E4(0), E4(1), E4(2), At4(0), At4(1), At4(2), Pd1(0), Pd1(1), Pd1(2), HmDat(0), HmDat(1), HmDat(2), Parat(0).Text, Parat(1).Text, PrtApod.CheckState = Windows.Forms.CheckState.Checked, ScrStr, PrtErgo.CheckState = Windows.Forms.CheckState.Checked, _
                           PopSelected = 2, WrtOrar.CheckState = Windows.Forms.CheckState.Unchecked, HmPros(2).Text, PrtYpeyth.CheckState = Windows.Forms.CheckState.Checked, PinEid.SelectedIndex - 1, MetDik.CheckState = Windows.Forms.CheckState.Checked)

        End If
        ' ScrStr is cleared after each completed run, so a list selection applies to one output
        ' only.
        ScrStr = ""
        'Μέχρι εδώ ΙΚΑΝΟΤΗΤΑ ΠΙΝΑΚΑ ΠΡΟΣΩΠΙΚΟΥ
        On Error GoTo 0
        Exit Sub
' Every runtime error except number 364 is shown in a message box. Resume Next then continues with
' the statement after the failing one instead of ending the run.
Erreikona:
        If Err.Number <> 364 Then
            MsgBox(Err.Number & " " & Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ !!!")
        End If
        Resume Next
    End Sub
    Private Sub HmPros_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles HmPros.Enter
        Dim Index As Short = HmPros.GetIndex(eventSender)
        HmPros(Index).SelectionStart = 0
        HmPros(Index).SelectionLength = HmPros(Index).MaxLength
    End Sub
    ''' <summary>
    ''' The text is kept only when FixDate accepts it, and it is written back as BufStr after the
    ''' call. A rejected date leaves the box empty, which PrtData treats as no date.
    ''' </summary>
    Private Sub HmPros_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles HmPros.Leave
        Dim Index As Short = HmPros.GetIndex(eventSender)
        Dim BufStr As String
        BufStr = Trim(HmPros(Index).Text)
        If BufStr <> "" And FixDate(BufStr) = False Then BufStr = ""
        HmPros(Index).Text = BufStr
    End Sub
    ''' <summary>
    ''' Branch and employee fields, their Find buttons and Epilbut are enabled only when the from
    ''' and to companies are equal and not blank. Employee values are reset when the companies
    ''' differ or a ScrStr selection exists, and branch values are reset only when the companies
    ''' differ. Disabling Epilbut drops any pending selection.
    ''' </summary>
    Private Sub FixAll()
        Ycode(0).Enabled = Ccode(0).Text = Ccode(1).Text And Trim(Ccode(0).Text) <> ""
        Ycode(1).Enabled = Ycode(0).Enabled : Ycode(2).Enabled = Ycode(0).Enabled
        Ecode(0).Enabled = Ycode(0).Enabled : Ecode(1).Enabled = Ycode(0).Enabled
        Ecode(2).Enabled = Ycode(0).Enabled
        Find(2).Enabled = Ycode(0).Enabled : Find(3).Enabled = Ycode(0).Enabled
        Find(4).Enabled = Ycode(0).Enabled : Find(5).Enabled = Ycode(0).Enabled
        'Περίπτωση που αλλάζει εταιρία, καθαρίζει τιμές ανίχνευσης για υπαλλήλους
        If Ccode(0).Text <> Ccode(1).Text Or ScrStr <> "" Then
            Ecode(0).Text = "" : Ecode(1).Text = "" : Ecode(2).Text = StrDup(10, "*")
            Eepon(0).Text = "" : Eepon(1).Text = ""
        End If
        If Ccode(0).Text <> Ccode(1).Text Then
            Ycode(0).Text = "" : Ycode(1).Text = "" : Ycode(2).Text = StrDup(4, "*")
            Yaddr(0).Text = "" : Yaddr(1).Text = ""
        End If
        Epilbut.Enabled = Ycode(0).Enabled
        If Epilbut.Enabled = False Then ScrStr = ""
    End Sub
    ''' <summary>
    ''' Does nothing while PinEid is at index 0, 3, 4 or 5. Item 0 runs on-screen output. Item 1
    ''' clears PrtFoto so PrtData takes the PrtKatProsop path with PopSelected = 2, but only for a
    ''' single branch (from equals to and not blank); otherwise message 92 is shown. Item 2 closes
    ''' the form.
    ''' </summary>
    Private Sub Tools_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button1.Click, Button3.Click, Button2.Click
        Dim ctrl As System.Windows.Forms.ToolStripItem
        ctrl = CType(eventSender, System.Windows.Forms.ToolStripItem)
        If PinEid.SelectedIndex = 0 Or PinEid.SelectedIndex = 3 Or PinEid.SelectedIndex = 4 Or PinEid.SelectedIndex = 5 Then Exit Sub
        Select Case ctrl.Owner.Items.IndexOf(ctrl)
            Case 0 'ΑΝΑΦΟΡΑ ΥΠΑΛΛΗΛΟΥ ΟΘΟΝΗ
                PopSelected = 1
                PrtData()
            Case 1      'ΗΛΕΚΤΡΟΝΙΚΗ ΑΠΟΣΤΟΛΗ
                PopSelected = 2
                PrtFoto.CheckState = Windows.Forms.CheckState.Unchecked
                If Trim(Ycode(0).Text) = Trim(Ycode(1).Text) And Trim(Ycode(0).Text) <> "" Then
                    ErrMess(101, "", "", 0)
                    PrtData()
                Else
                    ErrMess(92, "", "", 0)
                End If
            Case 2  'ΕΞΟΔΟΣ
                Exodos()
        End Select
    End Sub
End Class
