' A form that collects ranges for a payroll report and hands them to LbEktyp for printing. The
' ranges cover company, branch, employee, year, month, an Apod choice and optionally cost-center
' codes. Each code field is a three-box control array: boxes 0 and 1 are the from/to codes, looked
' up on Leave to show a name. Box 2 is a pattern padded with '*'. F3 opens a search form and
' remembers the key in KeyPr; when this form is activated again, Activated copies the chosen value
' from Gcode into the focused box. F10 or a toolbar button runs PrtData, which builds the argument
' arrays and picks the plain or cost-center report.
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Public Class PrtApodoxes
    ' *--------------------------------------------------------*
    ' | Απόδειξη Κατάστασης Αποδοχών Εργαζομένων               |
    ' *--------------------------------------------------------*
    ' | Code     : LbEnerg.vbp                                 |
    ' | Module   : PrtApodoxes.FRM                             |
    ' *--------------------------------------------------------*

    Dim RstRslt As New ADODB.Recordset

    ''' <summary>
    ''' Key code left by the last KeyDown, or 0 when that key was consumed. Activated reads it to
    ''' tell a return from an F3 search apart from other activations.
    ''' </summary>
    Dim KeyPr As Short
    ''' <summary>
    ''' Field count filled by CountCtrls at load and passed to the Lbmodule navigation calls for
    ''' Enter and the arrow keys.
    ''' </summary>
    Dim FldCnt As Short
    ''' <summary>
    ''' False while the Apod list is dropped down, so the arrow keys move through the list instead
    ''' of between fields.
    ''' </summary>
    Dim KeysEnable As Boolean

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()
        InitializeComponent()
        ' The form lives inside Main as an MDI child, and Main is shown so the child has a visible
        ' parent.
        Me.MdiParent = Main
        Main.Show()
    End Sub

    Private Sub Apod_DropDown(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Apod.DropDown
        KeysEnable = False
    End Sub
    Private Sub Apod_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Apod.Leave
        KeysEnable = True
    End Sub
    Private Sub Ccode_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ccode.Enter
        ' Only the pattern box (index 2) gets select-all on entry, so typing replaces the '*'
        ' mask.
        Dim index As Short = Ccode.GetIndex(eventSender)
        If index = 2 Then
            Ccode(2).SelectionStart = 0
            Ccode(2).SelectionLength = Ccode(2).MaxLength
        End If
    End Sub
    Private Sub PerCost_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles PerCost.CheckStateChanged
        ' With the cost-center option off, all three cost boxes become read-only. On unchecking
        ' they are emptied and the pattern box is refilled with '*' to its MaxLength.
        EcostCod(0).ReadOnly = (PerCost.CheckState = System.Windows.Forms.CheckState.Unchecked)
        EcostCod(1).ReadOnly = (PerCost.CheckState = System.Windows.Forms.CheckState.Unchecked)
        EcostCod(2).ReadOnly = (PerCost.CheckState = System.Windows.Forms.CheckState.Unchecked)
        If PerCost.CheckState = System.Windows.Forms.CheckState.Unchecked Then
            EcostCod(0).Text = ""
            EcostLekt(0).Text = ""
            EcostCod(1).Text = ""
            EcostLekt(1).Text = ""
            EcostCod(2).Text = New String("*"c, EcostCod(2).MaxLength)
        End If
    End Sub


    '#################################################################

    Private Sub Ycode_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ycode.Enter
        Dim index As Short = Ycode.GetIndex(eventSender)
        If index = 2 Then
            Ycode(2).SelectionStart = 0
            Ycode(2).SelectionLength = Ycode(2).MaxLength
        End If
    End Sub

    Private Sub Ecode_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ecode.Enter
        Dim index As Short = Ecode.GetIndex(eventSender)
        If index = 2 Then
            Ecode(2).SelectionStart = 0
            Ecode(2).SelectionLength = Ecode(2).MaxLength
        End If
    End Sub

    Private Sub Ccode_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ccode.Leave
        Dim index As Short = Ccode.GetIndex(eventSender)
        ' RstRslt is Nothing only after FormClosing, so nothing is looked up then.
        If IsNothing(RstRslt) Then Exit Sub
        Select Case index
            Case 0, 1
                ' A blank code clears the name, and FixAll below still runs, so the branch and
                ' employee fields follow the new company range.
                If Trim(Ccode(index).Text) = "" Then
                    Cepon(index).Text = ""
                Else
                    With RstRslt
                        ' Single quotes are doubled so a code containing ' stays inside the SQL
                        ' literal. An unknown code clears both the code and the name.
                        .Open("Select Cepon From Company Where Ccode='" & Replace(Trim(Ccode(index).Text), "'", "''") & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
                        If .RecordCount > 0 Then
                            Cepon(index).Text = .Fields(0).Value
                        Else
                            Ccode(index).Text = ""
                            Cepon(index).Text = ""
                        End If
                        .Close()
                    End With
                End If
            Case 2
                ' The pattern is trimmed and padded with '*' to 10 characters. For example, "12"
                ' becomes "12********".
                Ccode(2).Text = Trim(Ccode(2).Text)
                Ccode(2).Text = Ccode(2).Text & New String("*"c, 10 - Len(Ccode(2).Text))
        End Select
        ' Runs after every company change, so branch and employee fields are enabled or cleared to
        ' match the from/to companies.
        FixAll()
    End Sub
    Private Sub Ycode_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ycode.Leave
        Dim index As Short = Ycode.GetIndex(eventSender)
        If IsNothing(RstRslt) Then Exit Sub
        Select Case index
            Case 0, 1
                ' A blank branch code clears its address and returns before FixAll.
                If Trim(Ycode(index).Text) = "" Then
                    Yaddr(index).Text = ""
                    Exit Sub
                Else
                    With RstRslt
                        ' The branch is looked up within the company in the Ccode box with the
                        ' same index. FixAll only enables branch fields when both company boxes
                        ' hold the same code.
                        .Open("Select Yaddr From Ypo Where Ccode='" & Replace(Trim(Ccode(index).Text), "'", "''") & "' And Ycode='" & Replace(Trim(Ycode(index).Text), "'", "''") & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
                        If .RecordCount > 0 Then
                            Yaddr(index).Text = .Fields(0).Value
                        Else
                            Ycode(index).Text = ""
                            Yaddr(index).Text = ""
                        End If
                        .Close()
                    End With
                End If
            Case 2
                Ycode(2).Text = Trim(Ycode(2).Text)
                ' Pads the branch pattern with '*' to 4 characters. For example, "7" becomes
                ' "7***".
                Ycode(2).Text = Ycode(2).Text & New String("*"c, 4 - Len(Ycode(2).Text))
        End Select
        FixAll()
    End Sub



    Private Sub Ecode_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ecode.Leave
        Dim index As Short = Ecode.GetIndex(eventSender)
        If IsNothing(RstRslt) Then Exit Sub
        Select Case index
            Case 0, 1
                If Trim(Ecode(index).Text) = "" Then
                    Eepon(index).Text = ""
                    Exit Sub
                Else
                    With RstRslt
                        ' The shown name joins the two returned columns, each trimmed, with one
                        ' space between them.
                        .Open("Select Eepon,Eonoma From Ergaz Where Ccode='" & Replace(Trim(Ccode(index).Text), "'", "''") & "' And Ecode='" & Replace(Trim(Ecode(index).Text), "'", "''") & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
                        If .RecordCount > 0 Then
                            Eepon(index).Text = Trim(.Fields(0).Value) & " " & Trim(.Fields(1).Value)
                        Else
                            Ecode(index).Text = ""
                            Eepon(index).Text = ""
                        End If
                        .Close()
                    End With
                End If
            Case 2
                Ecode(2).Text = Trim(Ecode(2).Text)
                ' Pads the employee pattern with '*' to 10 characters, the same width as the
                ' company pattern.
                Ecode(2).Text = Ecode(2).Text & New String("*"c, 10 - Len(Ecode(2).Text))
        End Select
        FixAll()
    End Sub

    Private Sub PrtApodoxes_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Cleared to False in Load and set back here. Dropping RstRslt makes later Leave handlers
        ' exit early.
        CompSel = True
        RstRslt = Nothing
    End Sub

    Private Sub Exodos()
        Me.Close()
    End Sub

    Private Sub Find_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Find.Click

        '---Διάβασε τον αριθμό του state
        Dim StateN As Short = CShort(Mid(eventSender.name, 5, 1))

        If StateN <= 1 Then '---Είναι ο κωδικός της Εταιρείας. Μετάφερε την εστίαση στο παρακείμενο κουτί
            Ccode(StateN).Focus()
        End If
        If StateN = 2 Or StateN = 3 Then '---Είναι ο κωδικός του Υποκαταστήματος. Μετάφερε την εστίαση στο παρακείμενο κουτί
            Ycode(StateN - 2).Focus()
        End If
        If StateN = 4 Or StateN = 5 Then '---Είναι ο κωδικός του Εργαζομένου. Μετάφερε την εστίαση στο παρακείμενο κουτί
            Ecode(StateN - 4).Focus()
        End If
        If StateN >= 6 Then ' Κωδικός Κέντρου Κόστους
            ' Cost boxes are read-only while the option is off, so no search is started for them.
            If PerCost.CheckState = System.Windows.Forms.CheckState.Unchecked Then Exit Sub
            EcostCod(StateN - 6).Focus()
        End If


        ' Focus is moved first because the F3 branch of KeyDown decides which search form to open
        ' from the name and index of ActiveControl.
        PrtApodoxes_KeyDown(Me, New System.Windows.Forms.KeyEventArgs(System.Windows.Forms.Keys.F3))
    End Sub

    Private Sub PrtApodoxes_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
        Dim StateN As Short

        ' A minimized form skips both the pick-up of a search result and the refocusing.
        If Me.WindowState = FormWindowState.Minimized Then Exit Sub

        ' KeyPr is F3 only when the last key here opened a search form, since F3 does not zero
        ' KeyCode before KeyDown stores it. This activation is then the return from that search.
        If KeyPr = eKeys.F3 Then
            Select Case Strings.Left(ActiveControl.Name, 5)
                Case "Ccode"
                    StateN = Ccode.GetIndex(ActiveControl)
                    '---------- Εμφάνισε την εταιρεία που επιλέχθηκε από την Οθόνη Διαχείρισης Εργασιών
                    If Not (Trim(Gcode(0)) = "") Then
                        Ccode(Ccode.GetIndex(ActiveControl)).Text = Trim(Gcode(0))
                        Ccode_Leave(Ccode(Ccode.GetIndex(ActiveControl)), New System.EventArgs())
                    End If
                    If (StateN = 0) Then
                        Ccode(1).Focus()
                    Else
                        Ccode(2).Focus()
                    End If
                Case "Ycode"
                    StateN = Ycode.GetIndex(ActiveControl)
                    '---------- Εμφάνισε το υποκατάστημα που επιλέχθηκε από την Οθόνη Διαχείρισης Εργασιών 
                    If Trim(Strings.Left(Gcode(5), 10)) = Trim(Ccode(0).Text) Then
                        Ycode(StateN).Text = Trim(Mid(Gcode(5), 11, 4))
                        Ycode_Leave(Ycode(StateN), New System.EventArgs())
                        If (StateN = 0) Then
                            Ycode(1).Focus()
                        Else
                            Ycode(2).Focus()
                        End If
                    End If
                Case "Ecode"
                    StateN = Ecode.GetIndex(ActiveControl)
                    '---------- Εμφάνισε το εργαζόμενο που επιλέχθηκε από την Οθόνη Διαχείρισης Εργασιών 
                    If Trim(Strings.Left(Gcode(11), 10)) = Trim(Ccode(0).Text) Then
                        Ecode(StateN).Text = Trim(Mid(Gcode(11), 11, 10))
                        Ecode_Leave(Ecode(StateN), New System.EventArgs())
                        If (StateN = 0) Then
                            Ecode(1).Focus()
                        Else
                            Ecode(2).Focus()
                        End If
                    End If
                Case "Ecost"
                    StateN = EcostCod.GetIndex(ActiveControl)
                    '---------- Εμφάνισε τον κωδικό που επιλέχθηκε από την Οθόνη Διαχείρισης Εργασιών 
                    If Not (Trim(Gcode(1)) = "") Then
                        ' Gcode(1) holds the code picked from the codes search, and LoadCost fills
                        ' in its description.
                        EcostCod(StateN).Text = Trim(Gcode(1))
                        LoadCost(StateN)
                    End If
                    Ccode(0).Focus()
            End Select
            KeyPr = -1 ' The pick is taken once, not again at a later activation.
        End If
        ' KeyPr is 0 after load and after consumed keys, so activation then starts input at the
        ' from company.
        If KeyPr = 0 Then Ccode(0).Focus()
    End Sub

    Private Sub ForAll_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim CtrlName As System.Windows.Forms.Control
        CtrlName = CType(sender, System.Windows.Forms.Control)
        ' A click on any non-button control activates this form. Find buttons and other buttons
        ' are left out so their own Click handlers decide what happens.
        If Strings.Left(sender.Name, 4) <> "Find" And Not TypeOf (sender) Is System.Windows.Forms.Button Then Me.Activate()
    End Sub

    Private Sub Frm_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Click
        Me.Activate()
    End Sub

    Private Sub PrtApodoxes_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Load
        Dim cons As List(Of Windows.Forms.Control)
        Dim control As Windows.Forms.Control

        cons = New List(Of Windows.Forms.Control)
        ' input first control
        control = Me.GetNextControl(Me, True)
        cons.Add(control)

        Do While Not control Is Nothing
            control = Me.GetNextControl(control, True)
            If Not control Is Nothing Then cons.Add(control)
        Loop

        For Each ctrl As Windows.Forms.Control In cons
            AddHandler ctrl.Click, AddressOf ForAll_Click
        Next

        Me.Top = VB6.TwipsToPixelsY(150)
        Me.Left = VB6.TwipsToPixelsX(160)
        KeyPr = 0
        CompSel = False
        KeysEnable = True
        ' The second toolbar item is hidden, leaving Button1 (index 0) and Button3 (index 2) as
        ' the visible actions.
        Tools.Items(1).Visible = False

        LoadPrtImages(Me, 0, ImgLst, Tools)
        FixColors(Me)
        CountCtrls(Me, FldCnt)
        ' Index 9 is the default Apod choice; PrtData passes it to the report as -1.
        Apod.SelectedIndex = 9
        ' Each pattern box starts as all '*' up to its MaxLength.
        Ccode(2).Text = New String("*"c, Ccode(2).MaxLength)
        Ycode(2).Text = New String("*"c, Ycode(2).MaxLength)
        Ecode(2).Text = New String("*"c, Ecode(2).MaxLength)
        EcostCod(2).Text = New String("*"c, EcostCod(2).MaxLength)
        ' The default period runs from January to the month of Sdate, both in the year of Sdate.
        Etos(0).Text = Year(Sdate)
        Etos(1).Text = Year(Sdate)
        Mon(0).Text = "1"
        Mon(1).Text = Month(Sdate)
        ' A preset company in Scomp fills both range ends. Each Leave call looks up the company
        ' name, so branch and employee fields open enabled for that company.
        If Scomp <> "" Then
            Ccode(0).Text = Scomp
            Ccode_Leave(Ccode(0), New System.EventArgs())
            Ccode(1).Text = Scomp
            Ccode_Leave(Ccode(1), New System.EventArgs())
        End If
        FixAll()
    End Sub

    Private Sub PrtApodoxes_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        ' Modifier flags sit above bit 16 of KeyData, so the quotient is 0 only when Shift, Ctrl
        ' and Alt are all up. For example, Shift+F3 is &H10072, and &H10072 \ &H10000 = 1, so the
        ' key is ignored.
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        If Shift = 0 Then
            Select Case KeyCode
                Case eKeys.Enter
                    eventArgs.Handled = True
                    ' Enter moves forward through the fields the same way as ArrowDown, and always
                    ' does so, even with the Apod list open.
                    Lbmodule.KeyDown(Me, FldCnt, ActiveControl.TabIndex, True)
                    KeyCode = 0
                Case eKeys.ArrowUp
                    If KeysEnable Then
                        eventArgs.Handled = True
                        Lbmodule.KeyUp(Me, FldCnt, ActiveControl.TabIndex, True)
                        KeyCode = 0
                    End If
                Case eKeys.ArrowDown
                    If KeysEnable Then
                        eventArgs.Handled = True
                        Lbmodule.KeyDown(Me, FldCnt, ActiveControl.TabIndex, True)
                        KeyCode = 0
                    End If
                Case eKeys.Escape
                    eventArgs.Handled = True
                    Exodos()
                    '---------- Αναζήτηση για όλα τα πεδία που χρησικοποιηθεί εδώ
                Case eKeys.F3
                    eventArgs.Handled = True
                    ' A search form opens only for the from/to boxes (index 0 or 1), never for the
                    ' pattern box. Its result is picked up in Activated.
                    If Strings.Left(Me.ActiveControl.Name, 5) = "Ccode" Then
                        If Ccode.GetIndex(Me.ActiveControl) <= 1 Then
                            LbCompSrch.MdiParent = Main
                            LbCompSrch.Show()
                        End If
                    End If
                    If Strings.Left(Me.ActiveControl.Name, 5) = "Ycode" Then
                        If Ycode.GetIndex(Me.ActiveControl) <= 1 Then
                            YpoSrch.MdiParent = Main
                            YpoSrch.Show() ' Φόρμα Αναζήτησης Υποκαταστημάτων
                        End If
                    End If
                    If Strings.Left(Me.ActiveControl.Name, 5) = "Ecode" Then
                        If Ecode.GetIndex(Me.ActiveControl) <= 1 Then
                            ErgSrch.MdiParent = Main
                            ErgSrch.Show() ' Φόρμα Αναζήτησης Εργαζομένων
                        End If
                    End If
                    If Strings.Left(Me.ActiveControl.Name, 6) = "EcostC" Then
                        If EcostCod.GetIndex(Me.ActiveControl) <= 1 Then
                            ' Selects the fifth code table for the search, matching the "05"
                            ' prefix and the Codes(5) layout used by LoadCost.
                            CodeSelected = 5
                            LbCodesSrch.MdiParent = Main
                            LbCodesSrch.Show()
                        End If
                    End If
                Case eKeys.F10
                    eventArgs.Handled = True
                    PrtData()
                    KeyCode = 0

            End Select
        End If
        ' Keys consumed above store 0 here. F3 and unhandled keys store their code for Activated
        ' to read.
        KeyPr = KeyCode
    End Sub

    Private Sub PrtData()
        Dim FrArrayn(2), ToArrayn(2), ToArraye(2), FrArraye(2) As String
        ' The cost-center report needs a single company: both company boxes must be non-blank and
        ' equal after trimming, or an error is shown and nothing prints.
        If ((Trim(Ccode(0).Text & Ccode(1).Text) = "") Or (Trim(Ccode(0).Text) <> Trim(Ccode(1).Text))) And PerCost.CheckState = System.Windows.Forms.CheckState.Checked Then
            ErrMess(eErrors.NoCcodes, "", "", 0)
        Else

            FrArrayn(0) = Ycode(0).Text
            FrArrayn(1) = Ycode(1).Text
            FrArrayn(2) = Ycode(2).Text
            ' FixOria receives the from, to and pattern values of each range with its field width:
            ' 4 for branch and cost codes, 10 for employee and company codes.
            LbEktyp.FixOria(FrArrayn(0), FrArrayn(1), FrArrayn(2), 4)

            ToArrayn(0) = EcostCod(0).Text
            ToArrayn(1) = EcostCod(1).Text
            ToArrayn(2) = EcostCod(2).Text
            LbEktyp.FixOria(ToArrayn(0), ToArrayn(1), ToArrayn(2), 4)

            FrArraye(0) = Ecode(0).Text
            FrArraye(1) = Ecode(1).Text
            FrArraye(2) = Ecode(2).Text
            LbEktyp.FixOria(FrArraye(0), FrArraye(1), FrArraye(2), 10)

            ToArraye(0) = Ccode(0).Text
            ToArraye(1) = Ccode(1).Text
            ToArraye(2) = Ccode(2).Text
            LbEktyp.FixOria(ToArraye(0), ToArraye(1), ToArraye(2), 10)

            KeyPr = 0
            If PerCost.CheckState = System.Windows.Forms.CheckState.Unchecked Then ' Ektyposi Katástasis Apodoxon Kánonikou Kostous
                ' Apod index 9 becomes -1 and any other index is passed as is. For example, index
                ' 3 passes 3.
                LbEktyp.PrtKatApod(ToArraye(0), ToArraye(1), ToArraye(2), Val(Etos(0).Text), Val(Etos(1).Text), Val(Mon(0).Text), Val(Mon(1).Text), IIf(Apod.SelectedIndex = 9, -1, Apod.SelectedIndex), FrArrayn(0), FrArrayn(1), FrArrayn(2), FrArraye(0), FrArraye(1), FrArraye(2))
            Else ' Ektyposi Katástasis Apodoxon Efarmoghs Kentrou Kostous
                ' This report gets only the from company, since the check above has made both
                ' company boxes equal.
                LbEktyp.PrtKatApodCost(ToArraye(0), Val(Etos(0).Text), Val(Etos(1).Text), Val(Mon(0).Text), Val(Mon(1).Text), IIf(Apod.SelectedIndex = 9, -1, Apod.SelectedIndex), FrArrayn(0), FrArrayn(1), FrArrayn(2), FrArraye(0), FrArraye(1), FrArraye(2), ToArrayn(0), ToArrayn(1), ToArrayn(2))
            End If
        End If
    End Sub

    Private Sub Mon_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Mon.Enter
        Dim index As Short = Mon.GetIndex(eventSender)
        Mon(index).SelectionStart = 0
        Mon(index).SelectionLength = Mon(index).MaxLength
    End Sub
    Private Sub Mon_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Mon.Leave
        Dim index As Short = Mon.GetIndex(eventSender)
        ' After FixNumTxt, a month of 0 or above 12 is replaced by the month of Sdate. For
        ' example, "13" becomes Month(Sdate).
        FixNumTxt(Mon(index), 0, False)
        If Val(Mon(index).Text) = 0 Or Val(Mon(index).Text) > 12 Then Mon(index).Text = Month(Sdate)
    End Sub
    Private Sub Etos_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Etos.Enter
        Dim index As Short = Etos.GetIndex(eventSender)
        Etos(index).SelectionStart = 0
        Etos(index).SelectionLength = Etos(index).MaxLength
    End Sub
    Private Sub Etos_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Etos.Leave
        Dim index As Short = Etos.GetIndex(eventSender)
        FixNumTxt(Etos(index), 0, False)
        ' A year with fewer than 4 characters is replaced by the year of Sdate. For example, "24"
        ' becomes Year(Sdate).
        If Len(Trim(Etos(index).Text)) < 4 Then Etos(index).Text = Year(Sdate)
    End Sub

    Private Sub Tools_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button3.Click, Button2.Click, Button1.Click
        Dim EventButton As System.Windows.Forms.ToolStripItem = CType(eventSender, System.Windows.Forms.ToolStripItem)
        ' The action is chosen by the button's position in its toolbar. Items 0 and 1 both print,
        ' and item 2 closes the form.
        Select Case EventButton.Owner.Items.IndexOf(EventButton)
            Case 0 ' Οθόνη
                PrtData()
            Case 1
                PrtData()
            Case 2 ' Εξοδος
                Exodos()
        End Select
    End Sub
    Private Sub FixAll()

        ' Branch and employee fields, with their Find buttons, are usable only when the from and
        ' to companies are the same non-blank code. The comparison is on the raw text, without
        ' trimming.
        Ycode(0).Enabled = (Ccode(0).Text = Ccode(1).Text) And (Trim(Ccode(0).Text) <> "")
        Ycode(1).Enabled = Ycode(0).Enabled
        Ycode(2).Enabled = Ycode(0).Enabled
        Ecode(0).Enabled = Ycode(0).Enabled
        Ecode(1).Enabled = Ycode(0).Enabled
        Ecode(2).Enabled = Ycode(0).Enabled

        Find(2).Enabled = Ycode(0).Enabled
        Find(3).Enabled = Ycode(0).Enabled
        Find(4).Enabled = Ycode(0).Enabled
        Find(5).Enabled = Ycode(0).Enabled

        ' When the companies differ, branch and employee ranges are emptied and their patterns
        ' reset to '*', so no codes from another company remain.
        If Ccode(0).Text <> Ccode(1).Text Then '---Καθάρισε τα περιεχόμενα
            Ycode(0).Text = ""
            Ycode(1).Text = ""
            Ycode(2).Text = New String("*"c, Ycode(2).MaxLength)
            Yaddr(0).Text = ""
            Yaddr(1).Text = ""
            Ecode(0).Text = ""
            Ecode(1).Text = ""
            Ecode(2).Text = New String("*"c, Ecode(2).MaxLength)
            Eepon(0).Text = ""
            Eepon(1).Text = ""
        End If
    End Sub
    Private Sub LoadCost(ByVal Index As Short)
        If IsNothing(RstRslt) Then Exit Sub
        If Trim(EcostCod(Index).Text) = "" Then
            EcostLekt(Index).Text = ""
        Else
            With RstRslt
                ' The lookup key is "05" followed by the code as typed, not trimmed. The
                ' description is cut from Cline at the start and length that Codes(5) gives for
                ' its first field.
                .Open("Select Cline From Codes Where Ccode='05" & Replace(EcostCod(Index).Text, "'", "''") & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
                If .RecordCount > 0 Then
                    ' An unknown code clears both the code and the description, the same as the
                    ' company, branch and employee lookups.
                    EcostLekt(Index).Text = Mid(.Fields(0).Value, Codes(5).FldStart(0), Codes(5).FldLen(0))
                Else
                    EcostCod(Index).Text = ""
                    EcostLekt(Index).Text = ""
                End If
                .Close()
            End With
        End If
    End Sub
    Private Sub EcostCod_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles EcostCod.Enter
        Dim index As Short = EcostCod.GetIndex(eventSender)
        If index = 2 Then
            EcostCod(2).SelectionStart = 0
            EcostCod(2).SelectionLength = EcostCod(2).MaxLength
        End If
    End Sub
    Private Sub EcostCod_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles EcostCod.Leave
        Dim index As Short = EcostCod.GetIndex(eventSender)
        Select Case index
            Case 0, 1
                LoadCost(index)
            Case 2
                EcostCod(2).Text = Trim(EcostCod(2).Text)
                ' Pads the cost pattern with '*' to 4 characters, the same width FixOria gets for
                ' this range.
                EcostCod(2).Text = EcostCod(2).Text & New String("*"c, 4 - Len(EcostCod(2).Text))
        End Select
    End Sub

End Class
