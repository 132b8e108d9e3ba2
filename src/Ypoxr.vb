' Builds a printed report of contribution totals per company for one year and month, in a detailed
' layout (PrtAnal) or a summary layout (PrtSygg) chosen by the Analyt check box. The form collects
' a company code range, a code pattern, a year and a month. F10 and the toolbar go through
' PrtData, which first turns an optional selection mask in ScrStr into a SQL filter in SqlStr.
' Each print routine opens the shared RstRslt on Kins rows ordered by company name and sums
' amounts per fund column across each company's rows. It calls its PrtOne_ routine on every
' company change and once more after the last row, then prints a grand total line. KeyPr carries
' the last key from Ypoxr_KeyDown to Ypoxr_Activated, which handles focus and search results when
' the form is activated again.
Imports VB = Microsoft.VisualBasic
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Imports ADODB
Public Class Ypoxr
    ''' <summary>
    ''' Shared result cursor: the print routines open it and PrtOne_PrtAnal and PrtOne_PrtSygg move
    ''' it back and forth while the main loop is still reading it, so it must stay open until that
    ''' loop ends.
    ''' </summary>
    Dim RstRslt As New ADODB.Recordset
    ''' <summary>
    ''' KeyPr holds the key code left by the last Ypoxr_KeyDown (0 after navigation or printing) and
    ''' decides what Ypoxr_Activated does; FldCnt is filled by CountCtrls at load and passed to the
    ''' Lbmodule focus-moving calls.
    ''' </summary>
    Dim KeyPr As Short, FldCnt As Short
    ''' <summary>
    ''' SqlStr is the parenthesised "Kins.Ccode=... Or ..." clause built by PrtData and appended to
    ''' the report query when not empty; PosEisf is the factor applied to the KergodAx amounts of
    ''' the current row and is reset to 1 for every row.
    ''' </summary>
    Dim SqlStr As String, PosEisf As Single
    ''' <summary>
    ''' Two constants read from TamIst for the current fund: Cst(0) is deducted from the KergazAx
    ''' amount and Cst(1) from the KergodAx amount before the percentage split, then added back to
    ''' the first non-zero part; both are zeroed before each lookup, so a missing row leaves no
    ''' deduction.
    ''' </summary>
    Dim Cst(1) As Integer

    ''' <summary>
    ''' Shows the chosen layout on the check box itself: checked selects the detailed report
    ''' (PrtAnal) and unchecked the summary report (PrtSygg), the same CheckState that PrtData
    ''' tests.
    ''' </summary>
    Private Sub Analyt_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Analyt.CheckStateChanged
        If Analyt.CheckState = CheckState.Checked Then
            Analyt.Text = "Αναλυτική"
        Else
            Analyt.Text = "Συνοπτική"
        End If
    End Sub

    ''' <summary>
    ''' Selecting the whole pattern box on entry lets typing replace the ten-character pattern
    ''' instead of inserting into the run of asterisks.
    ''' </summary>
    Private Sub Ccode_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ccode.Enter
        Dim Index As Short = Ccode.GetIndex(eventSender)
        If Index = 2 Then
            Ccode(2).SelectionStart = 0
            Ccode(2).SelectionLength = Ccode(2).MaxLength
        End If
    End Sub
    Private Sub Etos_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Etos.Enter
        Etos.SelectionStart = 0
        Etos.SelectionLength = Etos.MaxLength
    End Sub
    ''' <summary>
    ''' FixNumTxt normalises the text first; anything shorter than four characters, including an
    ''' empty box, falls back to the year of Sdate, so the query always gets a year.
    ''' </summary>
    Private Sub Etos_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Etos.Leave
        FixNumTxt(Etos, 0, False)
        If Len(Trim(Etos.Text)) < 4 Then Etos.Text = CStr(Year(Sdate))
    End Sub
    Private Sub Mon_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Mon.Enter
        Mon.SelectionStart = 0
        Mon.SelectionLength = Mon.MaxLength
    End Sub
    ''' <summary>
    ''' A month of 0 (also what Val gives for empty or non-numeric text) or above 12 is replaced by
    ''' the month of Sdate, keeping the later Kmonth filter within 1 to 12.
    ''' </summary>
    Private Sub Mon_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Mon.Leave
        FixNumTxt(Mon, 0, False)
        If Val(Mon.Text) = 0 Or Val(Mon.Text) > 12 Then Mon.Text = CStr(Month(Sdate))
    End Sub
    ''' <summary>
    ''' Validates a code box when focus leaves it, and is also called directly from Load and
    ''' Activated to fill the name box. Boxes 0 and 1 are the lower and upper company codes: a code
    ''' found in Company shows its Cepon, and an unknown code clears both boxes so an invalid bound
    ''' is never kept. Box 2 is a Like pattern padded with asterisks to ten characters, so "AB"
    ''' becomes "AB********".
    ''' </summary>
    Private Sub Ccode_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ccode.Leave
        Dim Index As Short = Ccode.GetIndex(eventSender)
        Dim Rst1 As New ADODB.Recordset
        Select Case Index
            Case 0, 1
                ' An empty code clears the matching name box and skips the database lookup.
                If Trim(Ccode.Item(Index).Text) = "" Then
                    Cepon.Item(Index).Text = "" : Exit Sub
                End If
                ' Single quotes in the typed code are doubled so the value stays one SQL string
                ' literal; a keyset cursor is used because RecordCount is read next.
                Rst1.Open("Select Cepon From Company Where Ccode='" & Replace(Trim(Ccode.Item(Index).Text), "'", "''") & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
                If Rst1.RecordCount > 0 Then
                    Cepon.Item(Index).Text = Rst1.Fields(0).Value
                Else
                    Ccode.Item(Index).Text = ""
                    Cepon.Item(Index).Text = ""
                End If
                Rst1.Close()
            Case 2
                Ccode.Item(2).Text = Trim(Ccode.Item(2).Text)
                Ccode.Item(2).Text = Ccode.Item(2).Text & New String("*", 10 - Len(Ccode.Item(2).Text))
        End Select
        Rst1 = Nothing
    End Sub
    Private Sub Ypoxr_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
    End Sub

    ''' <summary>
    ''' Exit path for Escape and the third toolbar button: CompSel is set to True (Load sets it
    ''' False) and the shared recordset is released before the form closes.
    ''' </summary>
    Private Sub Exodos()
        CompSel = True
        RstRslt = Nothing
        Me.Close()
    End Sub

    ''' <summary>
    ''' The button index comes from the single character at position 5 of the control name, so
    ''' "Find1" focuses Ccode(1). Focusing first matters because the simulated F3 looks at
    ''' ActiveControl to decide which box gets the search.
    ''' </summary>
    Private Sub Find_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Find.Click
        Dim Index As Short = Mid(eventSender.name, 5, 1)
        Ccode(Index).Focus()
        Call Ypoxr_KeyDown(Me, New System.Windows.Forms.KeyEventArgs(System.Windows.Forms.Keys.F3))
    End Sub

    ''' <summary>
    ''' Runs every time the form is activated again, including after other forms close, and uses
    ''' KeyPr to decide what to do.
    ''' </summary>
    Private Sub Ypoxr_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
        If Me.WindowState = FormWindowState.Minimized Then Exit Sub
        Dim Index As Short
        ' After F3 in a code box, the code in Gcode(0) is copied into the box that had focus and
        ' validated through Ccode_Leave, so the name appears or both boxes are cleared. Focus then
        ' moves from the lower bound to the upper bound, or from any other box to the pattern box.
        If KeyPr = System.Windows.Forms.Keys.F3 Then
            If VB.Left(Me.ActiveControl.Name, 5) = "Ccode" Then
                Index = Ccode.GetIndex(Me.ActiveControl)
                Ccode(Index).Text = Trim(Gcode(0))
                Call Ccode_Leave(Ccode(Index), New System.EventArgs())
                If Index = 0 Then
                    Ccode(1).Focus()
                Else
                    Ccode(2).Focus()
                End If
            End If
        End If
        ' KeyPr is 0 after load, after Enter/Up/Down navigation and after printing, so activation
        ' then puts focus back on the lower code; any other key code leaves focus where it is.
        If KeyPr = 0 Then
            Ccode(0).Focus()
        End If
    End Sub

    ''' <summary>
    ''' Attached at load to the Click of every control: clicking any control that is not a button
    ''' and whose name does not start with "Find" activates the form again, which runs
    ''' Ypoxr_Activated with the current KeyPr.
    ''' </summary>
    Private Sub ForAll_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If VB.Left(sender.Name, 4) <> "Find" And Not TypeOf sender Is Button Then Me.Activate()
    End Sub

    Private Sub Frm_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Click
        Me.Activate()
    End Sub

    ''' <summary>
    ''' Load walks the tab order with GetNextControl, starting from the form, until it returns
    ''' Nothing, and gives each control reached the ForAll_Click handler; it then positions the
    ''' form, resets the shared state and fills the defaults.
    ''' </summary>
    Private Sub Ypoxr_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim AllTheComponents As New List(Of Windows.Forms.Control)
        Dim FirstComponent As Windows.Forms.Control = Me.GetNextControl(Me, True)
        AllTheComponents.Add(FirstComponent)
        While Not FirstComponent Is Nothing
            FirstComponent = Me.GetNextControl(FirstComponent, True)
            If Not FirstComponent Is Nothing Then
                AllTheComponents.Add(FirstComponent)
            End If
        End While
        For Each where As Windows.Forms.Control In AllTheComponents
            AddHandler where.Click, AddressOf ForAll_Click
        Next

        ' 150 and 160 twips are converted to pixels so the form always opens at the same fixed
        ' offset.
        Me.Top = VB6.TwipsToPixelsY(150)
        Me.Left = VB6.TwipsToPixelsX(160)
        KeyPr = 0
        ' CompSel False marks the form as open; an empty ScrStr means no company mask is active
        ' until the selection button is used.
        CompSel = False
        ScrStr = ""
        If Me.Left > MainClWid Then MainMenuStrip.Left = Me.Left
        ' The second toolbar item is hidden; Tools_ButtonClick still maps indexes 0 and 1 to
        ' printing and index 2 to exit.
        Tools.Items(1).Visible = False
        LoadPrtImages(Me, 0, ImgLst, Tools)
        FixColors(Me)
        CountCtrls(Me, FldCnt)
        Etos.Text = CStr(Year(Sdate))
        Mon.Text = CStr(Month(Sdate))
        ' The pattern box starts as asterisks up to its MaxLength; the print routines add a Like
        ' clause only when the pattern differs from ten asterisks.
        Ccode.Item(2).Text = New String("*", Ccode.Item(2).MaxLength)
        ' When a company is preselected in Scomp, both bounds are set to it and validated, so the
        ' report covers that single company.
        If Scomp <> "" Then
            Ccode.Item(0).Text = Scomp
            Call Ccode_Leave(Ccode.Item(0), New System.EventArgs())
            Ccode.Item(1).Text = Scomp
            Call Ccode_Leave(Ccode.Item(1), New System.EventArgs())
        End If
    End Sub
    ''' <summary>
    ''' Handles form-level keys: Enter and Down move focus forward, Up moves it back, Escape closes,
    ''' F3 opens the company search for bounds 0 and 1, and F10 prints. Only keys pressed without
    ''' Shift, Control or Alt are handled.
    ''' </summary>
    Private Sub Ypoxr_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        ' The modifier flags sit above the low 16 bits of KeyData, so integer division by &H10000
        ' leaves 0 when no modifier is pressed; Shift alone gives 1, Control 2 and Alt 4.
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        If Shift = 0 Then
            Select Case KeyCode
                Case System.Windows.Forms.Keys.Enter
                    eventArgs.Handled = True
                    ' KeyCode is cleared after each navigation so KeyPr becomes 0 and the next
                    ' activation focuses the lower code box.
                    Lbmodule.KeyDown(Me, FldCnt, Me.ActiveControl.TabIndex, True)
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
                    Call Exodos()
                ' F3 stays in KeyPr, so when this form is activated again, Ypoxr_Activated copies
                ' Gcode(0) into the box that had focus. F3 on the pattern box opens no search
                ' form.
                Case System.Windows.Forms.Keys.F3      'Αναζήτηση Εταιρείας
                    eventArgs.Handled = True
                    If VB.Left(Me.ActiveControl.Name, 5) = "Ccode" Then
                        Dim Index As Short = Ccode.GetIndex(Me.ActiveControl)
                        If Index <= 1 Then
                            LbCompSrch.MdiParent = Main
                            LbCompSrch.Show()
                        End If
                    End If
                Case System.Windows.Forms.Keys.F10      'Εκτύπωση
                    eventArgs.Handled = True
                    Call PrtData()
                    KeyCode = 0
            End Select
        End If
        ' Every key, handled or not, overwrites KeyPr; an unhandled key such as a letter leaves
        ' its own code, and the next activation then does nothing.
        KeyPr = KeyCode

    End Sub
    ''' <summary>
    ''' Prepares the optional company filter, then runs one of the two report routines according to
    ''' the Analyt check box.
    ''' </summary>
    Private Sub PrtData()
        ' ScrStr is a mask with one character per company in Cepon order, where the I-th "1"
        ' selects the I-th Ccode of the query below. The mask is used only when the range is not a
        ' single company, that is when the bounds differ or the lower bound is empty.
        If ScrStr <> "" Then        'Αν υπάρχει μάσκα
            SqlStr = "("
            If Ccode.Item(0).Text <> Ccode.Item(1).Text Or Ccode.Item(0).Text = "" Then
                RstRslt.Open("Select Ccode From Company Order By Cepon", MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
                If RstRslt.RecordCount > 0 Then
                    RstRslt.MoveFirst()
                    Dim I As Integer = 1
                    Do
                        ' Example: companies A, B and C in Cepon order with mask "101" give
                        ' "(Kins.Ccode='A' Or Kins.Ccode='C' Or ", which the trimming below turns
                        ' into "(Kins.Ccode='A' Or Kins.Ccode='C')". Mid returns "" past the end
                        ' of the mask, so later companies are skipped.
                        If Microsoft.VisualBasic.Mid(ScrStr, I, 1) = "1" Then SqlStr = SqlStr & "Kins.Ccode='" & RstRslt.Fields(0).Value & "' Or "
                        RstRslt.MoveNext()
                        I += 1
                    Loop While Not RstRslt.EOF
                End If
                RstRslt.Close()
            End If
            ' SqlStr is just "(" (length 1) when no company was selected or the mask was skipped,
            ' and it is then cleared so no empty condition reaches the query; otherwise the
            ' trailing " Or " (four characters) is cut off and the parenthesis closed.
            If Len(SqlStr) > 3 Then
                SqlStr = Microsoft.VisualBasic.Left(SqlStr, Microsoft.VisualBasic.Len(SqlStr) - 4) & ")"
            Else
                SqlStr = ""
            End If
        End If

        If Analyt.CheckState = System.Windows.Forms.CheckState.Checked Then
            PrtAnal()
        Else
            PrtSygg()
        End If
    End Sub

    ''' <summary>
    ''' The position of the clicked item in its toolbar decides the action: 0 and 1 print through
    ''' PrtData, 2 closes through Exodos.
    ''' </summary>
    Private Sub Tools_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button1.Click, Button2.Click, Button3.Click
        Dim Btn As System.Windows.Forms.ToolStripItem = eventSender
        Select Case Btn.Owner.Items.IndexOf(Btn)
            Case 0, 1
                Call PrtData()
            Case 2
                Call Exodos()
        End Select
    End Sub
    ''' <summary>
    ''' Detailed report: for each company, up to five distinct fund codes become columns, each split
    ''' into a regular row (K=0) and a second row (K=1, when KtamEpag is 2). Each Kins row is
    ''' completed by LoadKinKin and its twelve fund entries are added to ADiaf; on a company change
    ''' PrtOne_PrtAnal prints the sums, adds them into Tot and resets them.
    ''' </summary>
    Private Sub PrtAnal()
        Dim Prt As New Lbprint, Rst1 As New ADODB.Recordset
        Dim KinX As Kinrec
        Dim DateDiaf As Date, DateDiat As Date
        Dim KeeErg As Byte
        ' KeeTam(0) and KeeTam(1) hold the parts of an amount left after applying the KposMon and
        ' KposDec percentages, given in hundredths of a percent (10000 = 100%); KeeTam(2) is the
        ' remainder that is subtracted from the column sum.
        Dim KeeTam(2) As Long
        Dim StrOld As String, Rsql As String, Rpt(2) As String
        Dim J As Byte, K As Byte
        Dim EKtot As Boolean
        ' EidTam(N) holds the fund code given column N for the current company; the first five
        ' distinct codes met take columns 0 to 4 in order, and later ones are dropped.
        Dim EidTam(4) As String
        ' Running totals over all companies for the seven printed columns, added to by
        ' PrtOne_PrtAnal and printed by PrtTot_PrtAnal.
        Dim Tot(6) As Integer
        ' ADiaf(K, N): K is the row (0 regular, 1 for KtamEpag 2) and N the fund column 0 to 4;
        ' columns 5 and 6 are filled by PrtOne_PrtAnal from Kins sums. All amounts are in
        ' hundredths and are divided by 100 when printed.
        Dim ADiaf(1, 6) As Integer
        Dim ADiafKe As Boolean

        KinX.Initialize()
        KeyPr = 0
        StrOld = ""
        '******************************************************************
        Tot(0) = 0 : Tot(1) = 0 : Tot(2) = 0 : Tot(3) = 0 : Tot(4) = 0
        Tot(5) = 0 : Tot(6) = 0
        '******************************************************************
        Rpt(0) = Ccode.Item(0).Text
        Rpt(1) = Ccode.Item(1).Text
        Rpt(2) = Ccode.Item(2).Text
        ' FixOria adjusts the two bounds and the pattern in place, with 10 as the code length,
        ' before they go into the query.
        FixOria(Rpt(0), Rpt(1), Rpt(2), 10)
        ' The column order of this select list matters because several columns are read by offset
        ' from the end: Count - 1 is Cthlef, - 2 Cepon, - 3 CafmTayf, - 4 Camt, - 6 Ctpte, - 7
        ' E4690, - 8 CsynErg, - 9 EsynErg, - 10 Ctpte1. Adding a column shifts them all.
        Rsql = "Select Kins.Ccode,Kins.Ecode,Kins.Ketos,Kins.Kmonth," & _
        "Kins.Kapod,Ctpte1,EsynErg,CsynErg,E4690,Ctpte,Cmon,Camt,CafmTayf,Cepon,Cthlef From " & _
        "((Kins Inner Join Company On Company.Ccode=Kins.Ccode) Inner Join " & _
        "Ergaz On Kins.Ccode=Ergaz.Ccode And Kins.Ecode=Ergaz.Ecode) Inner Join CompRest On CompRest.Ccode=Kins.Ccode Where " & _
        "Kins.Ccode>='" & Replace(Rpt(0), "'", "''") & "' And Kins.Ccode<='" & Replace(Rpt(1), "'", "''") & "'"
        If Rpt(2) <> New String("*", 10) Then Rsql = Rsql & " And Kins.Ccode Like '" & Replace(Rpt(2), "'", "''") & "'"
        ' For months 5 and 1 an extra opening parenthesis keeps the Or clause appended next
        ' grouped. Month 5 also takes Kapod=1 rows from month 4 of the same year, and month 1
        ' takes Kapod=2 rows from month 12 of the previous year. Month 1 of year Y gives
        ' "((Ketos=Y And Kmonth=1 And Kapod In (...)) Or (Ketos=Y-1 And Kmonth=12 And Kapod=2))".
        Rsql = Rsql & " And " & IIf(Val(Mon.Text) = 1 Or Val(Mon.Text) = 5, "(", "") & "(Kins.Ketos=" & CStr(Val(Etos.Text)) & _
        " And Kins.Kmonth=" & CStr(Val(Mon.Text)) & " And Kapod In (0,1,2,3,4,5,6,7,8))"
        If Val(Mon.Text) = 5 Then Rsql = Rsql & " Or (Kins.Ketos=" & CStr(Val(Etos.Text)) & _
             " And Kins.Kmonth=4 And Kins.Kapod=1))"
        If Val(Mon.Text) = 1 Then Rsql = Rsql & " Or (Kins.Ketos=" & CStr(Val(Etos.Text) - 1) & _
             " And Kins.Kmonth=12 And Kins.Kapod=2))"
        ' The company mask from PrtData narrows the rows further; ordering by Cepon keeps all rows
        ' of one company together, which the company-change test in the loop relies on.
        If SqlStr <> "" Then Rsql = Rsql & " And " & SqlStr
        Rsql = Rsql & " Order By Company.Cepon"
        ' The static cursor supports RecordCount, MovePrevious and MoveLast as used
        ' by PrtOne_PrtAnal.
        RstRslt.Open(Rsql, MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
        ' With no rows, no print window is created and ErrMess(18) is shown instead.
        If RstRslt.RecordCount > 0 Then
            EidTam(0) = ""
            EidTam(1) = ""
            EidTam(2) = ""
            EidTam(3) = ""
            EidTam(4) = ""
            ADiaf(0, 0) = 0 : ADiaf(0, 1) = 0 : ADiaf(0, 2) = 0 : ADiaf(0, 3) = 0
            ADiaf(0, 4) = 0 : ADiaf(0, 5) = 0 : ADiaf(0, 6) = 0
            ADiaf(1, 0) = 0 : ADiaf(1, 1) = 0 : ADiaf(1, 2) = 0 : ADiaf(1, 3) = 0
            ADiaf(1, 4) = 0 : ADiaf(1, 5) = 0 : ADiaf(1, 6) = 0
            ' Each run gets a new print window: lines are added with PutLine inside the loop, and
            ' the titles and layout are set at the end, before PictPages.
            Prt.MdiParent = Main : Prt.Show()
            Prt.InitTitles("LbCompDt", "Εταιρεία")
            Dim Cnt As Integer = 0

            Do While True
                ' LoadDtComp runs once per company, on its first row, with the company code and
                ' the year of that row.
                If StrOld <> Trim(RstRslt.Fields(0).Value) Then
                    Call LoadDtComp(RstRslt.Fields(0).Value, RstRslt.Fields(2).Value)
                End If
                ' A changed code with a non-empty StrOld means the previous company is complete.
                ' PrtOne_PrtAnal steps the cursor back to that company's last row to print it,
                ' then forward again, so the current row is still read below.
                If StrOld <> Trim(RstRslt.Fields(0).Value) And StrOld <> "" Then
                    Call PrtOne_PrtAnal(ADiaf, EidTam, Prt, Tot)
                End If
                KinX.Ccode = RstRslt.Fields(0).Value
                KinX.Ecode = RstRslt.Fields(1).Value
                KinX.Ketos = RstRslt.Fields(2).Value
                KinX.Kmonth = RstRslt.Fields(3).Value
                KinX.Kapod = RstRslt.Fields(4).Value
                ' LoadKinKin fills the rest of KinX from the key fields set above; the fund arrays
                ' and percentages used below come from it.
                Call LoadKinKin(KinX, False, False, True, False, False, False, False, False)
                ' For Kapod 3 in the hard-coded year, with both percentages set, KposMon is
                ' recalculated. It uses the employee's ErgEnerg period of type 1 up to this month
                ' and the count of Kapod 0 or 6 rows so far in the year.
                If KinX.Kapod = 3 And KinX.Ketos = 2020 And KinX.KposMon <> 0 And KinX.KposDec <> 0 Then
                    DateDiaf = Nothing : DateDiat = Nothing
                    ' The month is zero-padded so that Left(Dapenerg,6) compares as text with the
                    ' year plus a two-digit month; month 5 of year Y gives "Y05".
                    Rst1.Open("Select Dapenerg,Denerg From ErgEnerg Where " & _
                              "Ccode='" & RstRslt.Fields(0).Value & "' And " & _
                              "Ecode='" & RstRslt.Fields(1).Value & "' And " & _
                              "Left(Dapenerg,4)='" & Replace(Etos.Text, "'", "''") & "' And " & _
                              "Left(Dapenerg,6)<='" & Replace(Etos.Text, "'", "''") & IIf(KinX.Kmonth <= 9, "0" & CStr(KinX.Kmonth), CStr(KinX.Kmonth)) & "' And " & _
                              "Dtype=1 " & _
                              "Order By Ccode,Ecode,Dapenerg", MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
                    If Rst1.RecordCount > 0 Then
                        Rst1.MoveFirst()
                        ' Dapenerg and Denerg are read as yyyyMMdd strings and rearranged to
                        ' day/month/year for CDate; the start comes from the first row and the end
                        ' from the last row of the ordered set.
                        DateDiaf = CDate(Mid(Rst1.Fields(0).Value, 7, 2) & "/" & Mid(Rst1.Fields(0).Value, 5, 2) & "/" & Mid(Rst1.Fields(0).Value, 1, 4))
                        Rst1.MoveLast()
                        DateDiat = CDate(Mid(Rst1.Fields(1).Value, 7, 2) & "/" & Mid(Rst1.Fields(1).Value, 5, 2) & "/" & Mid(Rst1.Fields(1).Value, 1, 4))
                    End If
                    Rst1.Close()
                    Rst1.Open("Select Count(*) From Kins Where Ccode='" & KinX.Ccode & "' And Ecode='" & KinX.Ecode & "' And " & _
                              "Ketos=" & CStr(KinX.Ketos) & " And Kmonth<=" & CStr(KinX.Kmonth) & " And " & _
                              "Kapod In (0,6)", MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
                    If Not IsDBNull(Rst1.Fields(0).Value) Then KeeErg = Rst1.Fields(0).Value
                    Rst1.Close()
                    Dim Axia As Single
                    ' Axia is the period length in 30-day months, capped at the row count KeeErg.
                    ' Example: a 46-day period gives 46/30 ≈ 1.53, and with KeeErg = 3, (3 - 1.53)
                    ' / 3 * 10000 rounds to about 4889, so KposMon becomes 10000 - 4889 = 5111.
                    If KeeErg > 0 And DateDiaf <> Nothing Then
                        Axia = CSng((DateDiat.ToOADate - DateDiaf.ToOADate + 1) / 30)
                        If KeeErg < Axia Then Axia = KeeErg
                        KinX.KposMon = RoundNum((KeeErg - Axia) / KeeErg * 10000, 0)
                        KinX.KposMon = 10000 - KinX.KposMon
                    End If
                End If

                ' PosEisf is reset for every row so a factor from an earlier row never carries
                ' over.
                PosEisf = 1
                ' The first branch takes rows that have a KposDec percentage and are either Kapod
                ' 0 or 6 within the hard-coded month ranges or Kapod 1 to 3. It splits amounts by
                ' the KposMon and KposDec percentages and deducts the remainder KeeTam(2). Every
                ' other row goes to the second branch, which scales employer amounts by PosEisf
                ' instead.
                If KinX.KposDec <> 0 And ((KinX.Kapod = 0 Or KinX.Kapod = 6) And ((KinX.Ketos = 2020 And KinX.Kmonth >= 6 And _
                KinX.Kmonth <= 12) Or (KinX.Ketos = 2021 And KinX.Kmonth <= 12) Or (KinX.Ketos = 2022 And KinX.Kmonth <= 5)) _
                Or KinX.Kapod >= 1 And KinX.Kapod <= 3) Then
                    ' ADiafKe lets Keee and the two Kmee amounts be deducted only once per Kins
                    ' row, at its first fund entry with code "0001".
                    ADiafKe = True
                    For J = 0 To 11
                        K = 0
                        ' K selects the second output row when KtamEpag is 2; any other value uses
                        ' the first row.
                        If KinX.KtamEpag(J) = 2 Then K = 1
                        KeeTam(0) = 0
                        KeeTam(1) = 0
                        KeeTam(2) = 0
                        For N As Byte = 0 To 4

                            ' Finds the column for this fund: the column already holding its code
                            ' or the first empty one. Entries with an empty fund code are skipped
                            ' entirely, and a sixth distinct code finds no column and is dropped.
                            If (EidTam(N) = KinX.Ktameio(J) Or EidTam(N) = "") And KinX.Ktameio(J) <> "" Then
                                ' EKtot decides whether the percentage split applies to this fund,
                                ' from the fund codes and the company's Camt and CsynErg columns;
                                ' when it is False the factors below are 1 and nothing is split
                                ' off.
                                EKtot = TamSynErg(KinX.KtamCod(J), KinX.Ktameio(J), RstRslt.Fields(RstRslt.Fields.Count - 4).Value, RstRslt.Fields(RstRslt.Fields.Count - 8).Value)
                                EidTam(N) = KinX.Ktameio(J)
                                ' Entries with package "025" or "047" get no split here, so KeeTam
                                ' stays 0 and nothing is deducted; KinsApd amounts for these
                                ' packages are added per company in PrtOne_PrtAnal.
                                If Trim(KinX.Kpaket(J)) <> "025" And Trim(KinX.Kpaket(J)) <> "047" Then
                                    ' In this single month only the KergodAx amount is split: 60%
                                    ' of what remains after both percentages becomes the deducted
                                    ' part KeeTam(2).
                                    If KinX.Kmonth = 6 And KinX.Ketos = 2020 Then
                                        KeeTam(0) = RoundNum(KinX.KergodAx(J, 0) * IIf(EKtot, (10000 - KinX.KposMon) / 10000, 1), 0)
                                        KeeTam(1) = RoundNum((KinX.KergodAx(J, 0) - KeeTam(0)) * IIf(EKtot, (10000 - KinX.KposDec) / 10000, 1), 0)
                                        KeeTam(2) = RoundNum((KinX.KergodAx(J, 0) - KeeTam(0) - KeeTam(1)) * 0.6, 0)
                                    Else
                                        Cst(0) = 0 : Cst(1) = 0
                                        ' TamIst constants are looked up only for EergTyp 1 to 3
                                        ' on Kapod 0 or 6 rows, always using the first four
                                        ' characters of the first fund code KtamCod(0), whatever
                                        ' the entry J.
                                        If KinX.EergTyp >= 1 And KinX.EergTyp <= 3 And (KinX.Kapod = 0 Or KinX.Kapod = 6) Then
                                            Rst1.Open("Select Ietos,Imonth,Iconst1,Iconst2 From TamIst Inner Join Tam On " & _
                                            "TamIst.Icode=Tam.Tcode Where Icode='" & Trim(Microsoft.VisualBasic.Mid(KinX.KtamCod(0), 1, 4)) & "' And TamIst.Ietos<=" & CStr(Val(Etos.Text)) & _
                                            " Order By TamIst.Icode,TamIst.Ietos,TamIst.Imonth", MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
                                            If Rst1.RecordCount > 0 Then
                                                ' Scans backwards from the newest row and stops at
                                                ' the first row whose year is before the report year
                                                ' or whose month is not after the report month. With
                                                ' rows (Y,1) and (Y,7) and month 5, (Y,7) is passed
                                                ' and (Y,1) stops the loop. If the scan runs off the
                                                ' start, BOF stays True and Cst remains 0.
                                                Rst1.MoveLast()
                                                Do While True
                                                    If Rst1.Fields(0).Value < Val(Etos.Text) Or Rst1.Fields(1).Value <= Val(Mon.Text) Then Exit Do
                                                    Rst1.MovePrevious()
                                                    If Rst1.BOF Then Exit Do
                                                Loop
                                                If Not Rst1.BOF Then Cst(0) = Rst1.Fields(2).Value : Cst(1) = Rst1.Fields(3).Value
                                            End If
                                            Rst1.Close()
                                        End If
                                        ' XmilPan1 is True in the InSynPeriod months when EsynErg
                                        ' is 1, unless the row is Kapod 6 with IergMonth of 100 or
                                        ' less. It decides below whether the KergodAx amount is
                                        ' split or, when EKtot holds, deducted whole.
                                        Dim XmilPan1 As Boolean = InSynPeriod(KinX.Ketos, KinX.Kmonth) And RstRslt.Fields(RstRslt.Fields.Count - 9).Value = 1 And (KinX.IergMonth > 100 Or KinX.Kapod <> 6)
                                        ' Example with Cst(0) = 0, KergazAx = 10000, KposMon =
                                        ' 5000 and KposDec = 2000: KeeTam(0) = 5000, KeeTam(1) =
                                        ' 5000 * 0.8 = 4000 and KeeTam(2) = 1000. With EKtot False
                                        ' both factors are 1, so KeeTam(0) takes the whole amount
                                        ' and KeeTam(2) is 0.
                                        KeeTam(0) = RoundNum((KinX.KergazAx(J, 0) - Cst(0)) * IIf(EKtot, (10000 - KinX.KposMon) / 10000, 1), 0)
                                        KeeTam(1) = RoundNum((KinX.KergazAx(J, 0) - KeeTam(0) - Cst(0)) * IIf(EKtot, (10000 - KinX.KposDec) / 10000, 1), 0)
                                        ' The constant deducted before the split is added back to
                                        ' the first part that is not zero, so it never lands in
                                        ' the deducted remainder KeeTam(2).
                                        If KeeTam(0) <> 0 Then
                                            KeeTam(0) = KeeTam(0) + Cst(0)
                                        Else
                                            KeeTam(1) = KeeTam(1) + Cst(0)
                                        End If
                                        KeeTam(2) = KinX.KergazAx(J, 0) - KeeTam(0) - KeeTam(1)
                                        ' KeeTam(2) already holds the KergazAx remainder; the
                                        ' KergodAx remainder is added to it, or the whole KergodAx
                                        ' amount when XmilPan1 and EKtot both hold.
                                        If Not XmilPan1 Then
                                            KeeTam(0) = RoundNum((KinX.KergodAx(J, 0) - Cst(1)) * IIf(EKtot, (10000 - KinX.KposMon) / 10000, 1), 0)
                                            KeeTam(1) = RoundNum((KinX.KergodAx(J, 0) - KeeTam(0) - Cst(1)) * IIf(EKtot, (10000 - KinX.KposDec) / 10000, 1), 0)
                                            If KeeTam(0) <> 0 Then
                                                KeeTam(0) = KeeTam(0) + Cst(1)
                                            Else
                                                KeeTam(1) = KeeTam(1) + Cst(1)
                                            End If
                                            KeeTam(2) = KeeTam(2) + KinX.KergodAx(J, 0) - KeeTam(0) - KeeTam(1)
                                        Else
                                            If EKtot Then KeeTam(2) = KeeTam(2) + KinX.KergodAx(J, 0)
                                        End If
                                    End If
                                End If
                                ' Decides whether this entry counts for the chosen month: Kapod
                                ' other than 1 and 2 always counts, Kapod 2 is skipped in month 12
                                ' and Kapod 1 in month 4. A Kapod 2 row in month 12 adds nothing,
                                ' though its fund code has already taken a column.
                                If (KinX.Kapod <> 1 And KinX.Kapod <> 2) Or ((KinX.Kapod = 2 Or KinX.Kapod = 11) And Val(Mon.Text) <> 12) Or ((KinX.Kapod = 1 Or KinX.Kapod = 10) And Val(Mon.Text) <> 4) Then
                                    ' Adds all four amounts of the entry, minus the deducted
                                    ' remainder and both KposAxia amounts, to this fund's row and
                                    ' column.
                                    ADiaf(K, N) = ADiaf(K, N) + KinX.KergazAx(J, 0) + KinX.KergazAx(J, 1) + KinX.KergodAx(J, 0) + KinX.KergodAx(J, 1) - KeeTam(2) - KinX.KposAxia(J, 0) - KinX.KposAxia(J, 1)
                                    If ADiafKe And KinX.Ktameio(J) = "0001" Then
                                        ADiaf(K, N) = ADiaf(K, N) - KinX.Keee - KinX.Kmee(0) - KinX.Kmee(1)
                                        ADiafKe = False
                                    End If
                                End If
                                ' Leaving the column loop after the first match keeps an entry
                                ' from being added to more than one column.
                                Exit For
                            End If
                        Next N
                    Next J
                Else
                    ' Here XmilPan1 also requires a ProgCode other than "0001"; when it holds,
                    ' PosEisf comes from SynMonthShare and scales only the KergodAx amounts of
                    ' funds where EKtot is True.
                    Dim XmilPan1 As Boolean = InSynPeriod(KinX.Ketos, KinX.Kmonth) And KinX.ProgCode <> "0001" And RstRslt.Fields(RstRslt.Fields.Count - 9).Value = 1 And (KinX.IergMonth > 100 Or KinX.Kapod <> 6)
                    If XmilPan1 Then
                        ' Prorates the employer share by day.
                        PosEisf = SynMonthShare(KinX.Ketos, KinX.Kmonth)
                    End If
                    ' Kapod 0 rows in months 6 to 9 of the hard-coded year with E4690 equal to 1
                    ' set PosEisf to 0, which drops the KergodAx amounts of EKtot funds; this
                    ' overrides any SynMonthShare value.
                    If (KinX.Kapod = 0 And KinX.Kmonth >= 6 And KinX.Kmonth <= 9 And KinX.Ketos = 2020) And RstRslt.Fields(RstRslt.Fields.Count - 7).Value = 1 Then PosEisf = 0
                    ADiafKe = True
                    For J = 0 To 11
                        K = 0
                        If KinX.KtamEpag(J) = 2 Then K = 1
                        EKtot = TamSynErg(KinX.KtamCod(J), KinX.Ktameio(J), RstRslt.Fields(RstRslt.Fields.Count - 4).Value, RstRslt.Fields(RstRslt.Fields.Count - 8).Value)
                        For N As Byte = 0 To 4

                            If (EidTam(N) = KinX.Ktameio(J) Or EidTam(N) = "") And KinX.Ktameio(J) <> "" Then
                                EidTam(N) = KinX.Ktameio(J)
                                If (KinX.Kapod <> 1 And KinX.Kapod <> 2) Or ((KinX.Kapod = 2 Or KinX.Kapod = 11) And Val(Mon.Text) <> 12) Or ((KinX.Kapod = 1 Or KinX.Kapod = 10) And Val(Mon.Text) <> 4) Then
                                    ' Same column rule as the first branch but with no split: the
                                    ' KergodAx amounts are multiplied by PosEisf when EKtot holds.
                                    ' With KergazAx 5000, KergodAx 3000, PosEisf 0.5 and the other
                                    ' amounts 0, the column grows by 6500.
                                    ADiaf(K, N) = ADiaf(K, N) + KinX.KergazAx(J, 0) + KinX.KergazAx(J, 1) + (KinX.KergodAx(J, 0) + KinX.KergodAx(J, 1)) * IIf(EKtot, PosEisf, 1) - KinX.KposAxia(J, 0) - KinX.KposAxia(J, 1)
                                    If ADiafKe And KinX.Ktameio(J) = "0001" Then
                                        ADiaf(K, N) = ADiaf(K, N) - KinX.Keee - KinX.Kmee(0) - KinX.Kmee(1)
                                        ADiafKe = False
                                    End If
                                End If
                                Exit For
                            End If
                        Next N
                    Next J
                End If
                ' StrOld keeps the trimmed code of the row just processed; the next row's code is
                ' compared with it to detect a company change.
                StrOld = Trim(RstRslt.Fields(0).Value)
                RstRslt.MoveNext()
                If RstRslt.EOF Then Exit Do
            Loop
            ' The last company is printed after the loop; with the cursor at EOF, PrtOne_PrtAnal
            ' uses MoveLast to reach that company's final row.
            Call PrtOne_PrtAnal(ADiaf, EidTam, Prt, Tot)
            Call PrtTot_PrtAnal(Prt, Tot)
            Prt.FixTitles("Υποχρεώσεις Εργοδοτών (Διάστημα:" & Etos.Text & "/" & Mon.Text & ")", 0, False)
            Prt.FixTitles("Εταιρεία/T.Π.T.E.             |Α.Μ.Ε./Εργαζ|Α.Φ.Μ.   |Τηλέφωνο    |Ταμείο 1|    Εισφορές|Ταμείο 2|    Εισφορές|Ταμείο 3|    Εισφορές|Ταμείο 4|    Εισφορές|Ταμείο 5|    Εισφορές|     Φόρος| Εισφ.Αλλ.|       Σύνολο|", 1, True)
            ' 212 is the line width and matches the layout built in PrtOne_PrtAnal: 67 characters
            ' of company data, five fund columns of 22, two amount columns of 11 and a
            ' 13-character total.
            Prt.Initprint(212, 2, 6, 0, True, True, False, "", "Example Company", "")
            Prt.PictPages()
        Else
            ErrMess(18, "", "", 0)
        End If
        ' Both the mask and the built filter are cleared, so the next print covers the whole range
        ' unless a new selection is made.
        ScrStr = "" : SqlStr = ""
        RstRslt.Close()
    End Sub
    ''' <summary>
    ''' Prints one company's two lines, plus a third line when Ctpte1 is not empty, then adds its
    ''' sums into Tot and zeroes them for the next company. On entry the cursor is on the first row
    ''' of the next company, or at EOF after the last one; it is moved back for reading and forward
    ''' again before returning.
    ''' </summary>
    Private Sub PrtOne_PrtAnal(ByRef Sums(,) As Integer, ByRef EidTam() As String, ByRef Prt As Lbprint, ByRef Tot() As Integer)
        Dim Rst1 As New ADODB.Recordset
        Dim I As Short

        If RstRslt.EOF Then
            RstRslt.MoveLast()
        Else
            RstRslt.MovePrevious()
        End If
        ' KinsApd amounts of packages "025" and "047" with AapodType 9 for the report year and
        ' month are added to the first fund column of the regular row.
        Rst1.Open("Select Sum(AergazAx+AergodAx) From KinsApd Where Ccode='" & RstRslt.Fields(0).Value & "' And Aetos=" & CStr(Val(Etos.Text)) & " And " & _
                  "Amonth=" & CStr(Val(Mon.Text)) & " And AapodType=9 And " & _
                  "(Ltrim(KinsApd.Apaket)='025' Or Ltrim(KinsApd.Apaket)='047')", MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
        If Not IsDBNull(Rst1.Fields(0).Value) Then Sums(0, 0) = Sums(0, 0) + Rst1.Fields(0).Value
        Rst1.Close()

        I = 0
        ' Counts the company's employees with Eypalorom 0, 1, 2 or 4 that have an ErgDates row
        ' with an empty Dapol or a Dapol month (yyyyMM) not before the month of Sdate; the count
        ' is printed on the second line.
        Rst1.Open("Select Count(*) From Ergaz Where Ccode='" & RstRslt.Fields(0).Value & "' And Eypalorom In (0,1,2,4) And " & _
        "Exists (Select Dapol From ErgDates Where ErgDates.Ccode=Ergaz.Ccode And ErgDates.Ecode=Ergaz.Ecode And " & _
        "(Rtrim(Dapol)='' Or Left(Dapol,6)>='" & Format(Sdate, "yyyyMM") & "'))", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
        If Not IsDBNull(Rst1.Fields(0).Value) Then I = Rst1.Fields(0).Value
        Rst1.Close()

        Dim StrD As String = "", StrP As String
        ' Up to twelve characters after the first "0001" in Camt are shown as a separate column;
        ' without "0001" that column is blank.
        Dim PosKin As Byte = InStr(RstRslt.Fields(RstRslt.Fields.Count - 4).Value, "0001")
        If PosKin <> 0 Then StrD = Trim(Microsoft.VisualBasic.Mid(RstRslt.Fields(RstRslt.Fields.Count - 4).Value, PosKin + 4, 12))
        ' The first line starts with Cepon cut to 30 and padded to 31, the Camt part padded to 13,
        ' CafmTayf cut to 9 and padded to 10, and Cthlef padded to 13, 67 characters in all.
        StrP = Microsoft.VisualBasic.Mid(RstRslt.Fields(RstRslt.Fields.Count - 2).Value, 1, 30) & _
                                       New String(" ", 31 - Len(Microsoft.VisualBasic.Mid(RstRslt.Fields(RstRslt.Fields.Count - 2).Value, 1, 30))) & _
                                       StrD & New String(" ", 13 - Len(StrD)) & Microsoft.VisualBasic.Mid(RstRslt.Fields(RstRslt.Fields.Count - 3).Value, 1, 9) & _
                                       New String(" ", 10 - Len(Microsoft.VisualBasic.Mid(RstRslt.Fields(RstRslt.Fields.Count - 3).Value, 1, 9))) & _
                                       RstRslt.Fields(RstRslt.Fields.Count - 1).Value & New String(" ", 13 - Len(RstRslt.Fields(RstRslt.Fields.Count - 1).Value))


        ' Columns 5 and 6 of the regular row come straight from Kins sums for the company and
        ' period, replacing rather than adding to whatever they held.
        Rst1.Open("Select Sum(Kfmy1+Kfmy2+KergazXart+KergodXart+KergazOga+KergodOga)," & _
        "Sum(KeisfAll) From Kins Where Kins.Ccode='" & RstRslt.Fields(0).Value & "' And " & _
        "Ketos=" & CStr(Val(Etos.Text)) & " And Kmonth=" & CStr(Val(Mon.Text)), MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
        If Not IsDBNull(Rst1.Fields(0).Value) Then Sums(0, 5) = Rst1.Fields(0).Value
        If Not IsDBNull(Rst1.Fields(1).Value) Then Sums(0, 6) = Rst1.Fields(1).Value
        Rst1.Close()
        ' J = 0 prints the regular row and J = 1 the KtamEpag 2 row, each with five labelled fund
        ' columns of 9 + 12 + 1 characters, the two extra columns and a row total.
        For J As Byte = 0 To 1
            For N As Byte = 0 To 4
                ' The fund label is looked up in Codes under "10" plus the fund code. The second
                ' row shows it only where that column has a non-zero sum and marks it with "
                ' TEKA", and labels are cut or padded to exactly 9 characters.
                If EidTam(N) <> "" And (Sums(J, N) <> 0 Or J = 0) Then
                    Rst1.Open("Select Cline From Codes Where Ccode='10" & EidTam(N) & "'", MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
                    If Rst1.RecordCount > 0 Then
                        StrD = Trim(Microsoft.VisualBasic.Mid(Rst1.Fields(0).Value, Codes(10).FldStart(0), Codes(10).FldLen(0) - 2))
                        If J = 1 Then StrD = StrD & " TEKA"
                        If Len(StrD) > 9 Then
                            StrD = Microsoft.VisualBasic.Left(StrD, 9)
                        Else
                            StrD = StrD & New String(" ", 9 - Len(StrD))
                        End If
                        StrP = StrP & StrD
                    Else
                        StrP = StrP & New String(" ", 9)
                    End If
                    Rst1.Close()
                Else
                    StrP = StrP & New String(" ", 9)
                End If
                StrD = ""
                ' Amounts are stored in hundredths: 123456 prints as 1234.56 with the grouping of
                ' the current culture, and a value too long for its column prints as asterisks so
                ' the layout never shifts.
                If Sums(J, N) <> 0 Then
                    StrD = Format(Sums(J, N) / 100, "####,###0.00")
                    If Len(StrD) > 12 Then StrD = New String("*", 12)
                End If
                StrP = StrP & New String(" ", 12 - Len(StrD)) & StrD & " "
            Next
            StrD = ""
            ' The two extra columns appear only on the regular row; the second row gets blanks of
            ' the same width.
            If Sums(0, 5) <> 0 And J = 0 Then
                StrD = Format(Sums(0, 5) / 100, "###,###0.00")
                If Len(StrD) > 10 Then StrD = New String("*", 10)
            End If
            StrP = StrP & New String(" ", 10 - Len(StrD)) & StrD & " "
            StrD = ""
            If Sums(0, 6) <> 0 And J = 0 Then
                StrD = Format(Sums(0, 6) / 100, "###,###0.00")
                If Len(StrD) > 10 Then StrD = New String("*", 10)
            End If
            StrP = StrP & New String(" ", 10 - Len(StrD)) & StrD & " "
            StrD = Format((Sums(J, 0) + Sums(J, 1) + Sums(J, 2) + Sums(J, 3) + Sums(J, 4) + Sums(J, 5) + Sums(J, 6)) / 100, "#,###,###0.00")
            If Len(StrD) > 13 Then StrD = New String("*", 13)
            StrP = StrP & New String(" ", 13 - Len(StrD)) & StrD
            Prt.PutLine(StrP & "1    ", RstRslt.Fields(0).Value)
            ' After the first line, StrP is rebuilt as the start of the second line: Ctpte padded
            ' to 31, the employee count right-aligned in 12 and then 24 spaces, again 67
            ' characters.
            If J = 0 Then
                StrD = I
                If Len(StrD) > 12 Then StrD = New String("*", 12)
                StrD = New String(" ", 12 - Len(StrD)) & StrD
                StrP = RstRslt.Fields(RstRslt.Fields.Count - 6).Value & _
                New String(" ", 31 - Len(RstRslt.Fields(RstRslt.Fields.Count - 6).Value)) & StrD
                StrP = StrP & New String(" ", 24)
            End If
        Next
        ' A non-empty Ctpte1 gets its own line, padded to the full 212 width.
        If Trim(RstRslt.Fields(RstRslt.Fields.Count - 10).Value) <> "" Then
            StrP = RstRslt.Fields(RstRslt.Fields.Count - 10).Value & New String(" ", 31 - Len(RstRslt.Fields(RstRslt.Fields.Count - 10).Value))
            StrP = StrP & New String(" ", 212 - Len(StrP))
            Prt.PutLine(StrP & "1    ", RstRslt.Fields(0).Value)
        End If
        ' Fund columns are assigned per company, so the codes are cleared before the next company
        ' starts filling them.
        EidTam(0) = "" : EidTam(1) = "" : EidTam(2) = "" : EidTam(3) = "" : EidTam(4) = ""
        ' Both rows of each column, columns 5 and 6 included, are summed into Tot for the total
        ' line.
        For J As Byte = 0 To 6
            For N As Byte = 0 To 1
                Tot(J) = Tot(J) + Sums(N, J)
            Next
        Next
        Sums(0, 0) = 0 : Sums(0, 1) = 0 : Sums(0, 2) = 0 : Sums(0, 3) = 0
        Sums(0, 4) = 0 : Sums(0, 5) = 0 : Sums(0, 6) = 0
        Sums(1, 0) = 0 : Sums(1, 1) = 0 : Sums(1, 2) = 0 : Sums(1, 3) = 0
        Sums(1, 4) = 0 : Sums(1, 5) = 0 : Sums(1, 6) = 0

        ' Moves the cursor back to the row it was on when called, or to EOF after the last
        ' company, so the caller's loop continues correctly.
        RstRslt.MoveNext()
        Rst1 = Nothing
    End Sub

    ''' <summary>
    ''' Prints a separator line and then the grand totals, starting after 67 spaces so the figures
    ''' sit under the amount columns of the company lines; each fund column also gets 9 blank label
    ''' characters.
    ''' </summary>
    Private Sub PrtTot_PrtAnal(ByRef Prt As Lbprint, ByRef Tot() As Integer)
        Dim StrPrt As String, StrD As String
        Dim J As Byte
        Prt.PutLine(New String(" ", 212) & "1^   ", "")
        StrPrt = New String(" ", 67)
        For J = 0 To 4
            StrD = ""
            StrPrt = StrPrt & New String(" ", 9)
            If Tot(J) <> 0 Then
                StrD = Format(Tot(J) / 100, "####,###0.00")
                If Len(StrD) > 12 Then StrD = New String("*", 12)
            End If
            StrPrt = StrPrt & New String(" ", 12 - Len(StrD)) & StrD & " "
        Next J
        StrD = ""
        If Tot(5) <> 0 Then
            StrD = Format(Tot(5) / 100, "###,###0.00")
            If Len(StrD) > 10 Then StrD = New String("*", 10)
        End If
        StrPrt = StrPrt & New String(" ", 10 - Len(StrD)) & StrD & " "
        StrD = ""
        If Tot(6) <> 0 Then
            StrD = Format(Tot(6) / 100, "###,###0.00")
            If Len(StrD) > 10 Then StrD = New String("*", 10)
        End If
        StrPrt = StrPrt & New String(" ", 10 - Len(StrD)) & StrD & " "
        StrD = Format((Tot(0) + Tot(1) + Tot(2) + Tot(3) + Tot(4) + Tot(5) + Tot(6)) / 100, "#,###,###0.00")
        If Len(StrD) > 13 Then StrD = New String("*", 13)
        StrPrt = StrPrt & New String(" ", 13 - Len(StrD)) & StrD
        Prt.PutLine(StrPrt & "1    ", "")
    End Sub

    ''' <summary>
    ''' Summary report with one line per company in fixed columns. Entries of fund "0001" go to
    ''' columns 0 to 3 according to Kapod, and every other fund goes to column 4. The amounts follow
    ''' the same KposMon, KposDec and PosEisf rules as in PrtAnal.
    ''' </summary>
    Private Sub PrtSygg()
        Dim Prt As New Lbprint, Rst1 As New ADODB.Recordset
        Dim KinX As Kinrec
        Dim DateDiaf As Date, DateDiat As Date
        Dim KeeErg As Byte
        Dim KeeTam(3) As Integer
        Dim StrOld As String, Rsql As String, Rpt(2) As String
        Dim J As Byte, K As Byte, N As Byte
        Dim EKtot As Boolean
        Dim EidTam As Short
        Dim Tot(4) As Integer
        Dim ADiaf(1, 4) As Integer
        Dim ADiafKe As Boolean

        KeyPr = 0
        StrOld = ""
        EidTam = 0
        KinX.Initialize()
        '******************************************************************
        Tot(0) = 0 : Tot(1) = 0 : Tot(2) = 0 : Tot(3) = 0 : Tot(4) = 0
        '******************************************************************
        Rpt(0) = Ccode.Item(0).Text
        Rpt(1) = Ccode.Item(1).Text
        Rpt(2) = Ccode.Item(2).Text
        FixOria(Rpt(0), Rpt(1), Rpt(2), 10)
        ' This select list orders the company columns differently from PrtAnal, so the offsets
        ' from the end differ: Count - 1 is CafmTayf, - 2 Camt, - 3 Cthlef, - 4 Cepon, - 5 Ctpte,
        ' - 6 E4690, - 7 CsynErg, - 8 EsynErg, - 9 Ctpte1.
        Rsql = "Select Kins.Ccode,Kins.Ecode,Kins.Ketos,Kins.Kmonth," & _
        "Kins.Kapod,Ctpte1,EsynErg,CsynErg,E4690,Ctpte,Cepon,Cthlef,Camt,CafmTayf From " & _
        "((Kins Inner Join Company On Company.Ccode=Kins.Ccode)  " & _
        "Inner Join Ergaz On Kins.Ccode=Ergaz.Ccode And Kins.Ecode=Ergaz.Ecode) Inner Join CompRest On CompRest.Ccode=Kins.Ccode Where " & _
        "Kins.Ccode>='" & Replace(Rpt(0), "'", "''") & "' And Kins.Ccode<='" & Replace(Rpt(1), "'", "''") & "'"
        If Rpt(2) <> New String("*", 10) Then Rsql = Rsql & " And Kins.Ccode Like '" & Replace(Rpt(2), "'", "''") & "'"
        Rsql = Rsql & " And " & IIf(Val(Mon.Text) = 1 Or Val(Mon.Text) = 5, "(", "") & "(Kins.Ketos=" & CStr(Val(Etos.Text)) & _
        " And Kins.Kmonth=" & CStr(Val(Mon.Text)) & " And Kapod In (0,1,2,3,4,5,6,7,8))"
        If Val(Mon.Text) = 5 Then Rsql = Rsql & " Or (Kins.Ketos=" & CStr(Val(Etos.Text)) & _
             " And Kins.Kmonth=4 And Kins.Kapod=1))"
        If Val(Mon.Text) = 1 Then Rsql = Rsql & " Or (Kins.Ketos=" & CStr(Val(Etos.Text) - 1) & _
             " And Kins.Kmonth=12 And Kins.Kapod=2))"
        If SqlStr <> "" Then Rsql = Rsql & " And " & SqlStr
        Rsql = Rsql & " Order By Company.Cepon"
        RstRslt.Open(Rsql, MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
        If RstRslt.RecordCount > 0 Then
            ADiaf(0, 0) = 0 : ADiaf(0, 1) = 0 : ADiaf(0, 2) = 0
            ADiaf(0, 3) = 0 : ADiaf(0, 4) = 0
            ADiaf(1, 0) = 0 : ADiaf(1, 1) = 0 : ADiaf(1, 2) = 0
            ADiaf(1, 3) = 0 : ADiaf(1, 4) = 0
            Prt.MdiParent = Main : Prt.Show()
            Prt.InitTitles("LbCompDt", "Εταιρεία")

            Do While True
                If StrOld <> Trim(RstRslt.Fields(0).Value) Then
                    Call LoadDtComp(RstRslt.Fields(0).Value, RstRslt.Fields(2).Value)
                End If
                If StrOld <> Trim(RstRslt.Fields(0).Value) And StrOld <> "" Then
                    Call PrtOne_PrtSygg(Prt, ADiaf, Tot)
                End If
                KinX.Ccode = RstRslt.Fields(0).Value
                KinX.Ecode = RstRslt.Fields(1).Value
                KinX.Ketos = RstRslt.Fields(2).Value
                KinX.Kmonth = RstRslt.Fields(3).Value
                KinX.Kapod = RstRslt.Fields(4).Value
                Call LoadKinKin(KinX, False, False, True, False, False, False, False, False)
                ' Same KposMon recalculation as in PrtAnal; here the ErgEnerg rows are limited
                ' only by Left(Dapenerg,6) up to the report year and month.
                If KinX.Kapod = 3 And KinX.Ketos = 2020 And KinX.KposMon <> 0 And KinX.KposDec <> 0 Then
                    DateDiaf = Nothing : DateDiat = Nothing
                    Rst1.Open("Select Dapenerg,Denerg From ErgEnerg Where " & _
                              "Ccode='" & RstRslt.Fields(0).Value & "' And " & _
                              "Ecode='" & RstRslt.Fields(1).Value & "' And " & _
                              "Left(Dapenerg,6)<='" & Replace(Etos.Text, "'", "''") & IIf(KinX.Kmonth <= 9, "0" & CStr(KinX.Kmonth), CStr(KinX.Kmonth)) & "' And " & _
                              "Dtype=1 " & _
                              "Order By Ccode,Ecode,Dapenerg", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
                    If Rst1.RecordCount > 0 Then
                        Rst1.MoveFirst()
                        DateDiaf = CDate(Mid(Rst1.Fields(0).Value, 7, 2) & "/" & Mid(Rst1.Fields(0).Value, 5, 2) & "/" & Mid(Rst1.Fields(0).Value, 1, 4))
                        Rst1.MoveLast()
                        DateDiat = CDate(Mid(Rst1.Fields(1).Value, 7, 2) & "/" & Mid(Rst1.Fields(1).Value, 5, 2) & "/" & Mid(Rst1.Fields(1).Value, 1, 4))
                    End If
                    Rst1.Close()
                    Rst1.Open("Select Count(*) From Kins Where Ccode='" & KinX.Ccode & "' And Ecode='" & KinX.Ecode & "' And " & _
                              "Ketos=" & CStr(KinX.Ketos) & " And Kmonth<=" & CStr(KinX.Kmonth) & " And " & _
                              "Kapod In (0,6)", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
                    If Not IsDBNull(Rst1.Fields(0).Value) Then KeeErg = Rst1.Fields(0).Value
                    Rst1.Close()
                    Dim Axia As Single
                    If KeeErg > 0 And DateDiaf <> Nothing Then
                        Axia = CSng((DateDiat.ToOADate - DateDiaf.ToOADate + 1) / 30)
                        If KeeErg < Axia Then Axia = KeeErg
                        KinX.KposMon = RoundNum((KeeErg - Axia) / KeeErg * 10000, 0)
                        KinX.KposMon = 10000 - KinX.KposMon
                    End If
                End If


                PosEisf = 1
                If KinX.KposDec <> 0 And ((KinX.Kapod = 0 Or KinX.Kapod = 6) And ((KinX.Ketos = 2020 And KinX.Kmonth >= 6 And _
                KinX.Kmonth <= 12) Or (KinX.Ketos = 2021 And KinX.Kmonth <= 12) Or (KinX.Ketos = 2022 And KinX.Kmonth <= 5)) _
                Or KinX.Kapod >= 1 And KinX.Kapod <= 3) Then
                    ADiafKe = True
                    For J = 0 To 11
                        K = 0
                        If KinX.KtamEpag(J) = 2 Then K = 1
                        KeeTam(0) = 0
                        KeeTam(1) = 0
                        KeeTam(2) = 0
                        ' With no per-company fund columns to look up, EKtot and the split are
                        ' computed for every entry J.
                        EKtot = TamSynErg(KinX.KtamCod(J), KinX.Ktameio(J), RstRslt.Fields(RstRslt.Fields.Count - 2).Value, RstRslt.Fields(RstRslt.Fields.Count - 7).Value)
                        If Trim(KinX.Kpaket(J)) <> "025" And Trim(KinX.Kpaket(J)) <> "047" Then
                            If KinX.Kmonth = 6 And KinX.Ketos = 2020 Then
                                KeeTam(0) = RoundNum(KinX.KergodAx(J, 0) * IIf(EKtot, (10000 - KinX.KposMon) / 10000, 1), 0)
                                KeeTam(1) = RoundNum((KinX.KergodAx(J, 0) - KeeTam(0)) * IIf(EKtot, (10000 - KinX.KposDec) / 10000, 1), 0)
                                KeeTam(2) = RoundNum((KinX.KergodAx(J, 0) - KeeTam(0) - KeeTam(1)) * 0.6, 0)
                            Else
                                Cst(0) = 0 : Cst(1) = 0
                                If KinX.EergTyp >= 1 And KinX.EergTyp <= 3 And (KinX.Kapod = 0 Or KinX.Kapod = 6) Then
                                    Rst1.Open("Select Ietos,Imonth,Iconst1,Iconst2 From TamIst Inner Join Tam On " & _
                                    "TamIst.Icode=Tam.Tcode Where Icode='" & Trim(Microsoft.VisualBasic.Mid(KinX.KtamCod(0), 1, 4)) & "' And TamIst.Ietos<=" & CStr(Val(Etos.Text)) & _
                                    " Order By TamIst.Icode,TamIst.Ietos,TamIst.Imonth", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
                                    If Rst1.RecordCount > 0 Then
                                        Rst1.MoveLast()
                                        Do While True
                                            If Rst1.Fields(0).Value < Val(Etos.Text) Or Rst1.Fields(1).Value <= Val(Mon.Text) Then Exit Do
                                            Rst1.MovePrevious()
                                            If Rst1.BOF Then Exit Do
                                        Loop
                                        If Not Rst1.BOF Then Cst(0) = Rst1.Fields(2).Value : Cst(1) = Rst1.Fields(3).Value
                                    End If
                                    Rst1.Close()
                                End If
                                Dim XmilPan1 As Boolean = InSynPeriod(KinX.Ketos, KinX.Kmonth) And RstRslt.Fields(RstRslt.Fields.Count - 8).Value = 1 And (KinX.IergMonth > 100 Or KinX.Kapod <> 6)
                                KeeTam(0) = RoundNum((KinX.KergazAx(J, 0) - Cst(0)) * IIf(EKtot, (10000 - KinX.KposMon) / 10000, 1), 0)
                                KeeTam(1) = RoundNum((KinX.KergazAx(J, 0) - KeeTam(0) - Cst(0)) * IIf(EKtot, (10000 - KinX.KposDec) / 10000, 1), 0)
                                If KeeTam(0) <> 0 Then
                                    KeeTam(0) = KeeTam(0) + Cst(0)
                                Else
                                    KeeTam(1) = KeeTam(1) + Cst(0)
                                End If
                                KeeTam(2) = KinX.KergazAx(J, 0) - KeeTam(0) - KeeTam(1)
                                If Not XmilPan1 Then
                                    KeeTam(0) = RoundNum((KinX.KergodAx(J, 0) - Cst(1)) * IIf(EKtot, (10000 - KinX.KposMon) / 10000, 1), 0)
                                    KeeTam(1) = RoundNum((KinX.KergodAx(J, 0) - KeeTam(0) - Cst(1)) * IIf(EKtot, (10000 - KinX.KposDec) / 10000, 1), 0)
                                    If KeeTam(0) <> 0 Then
                                        KeeTam(0) = KeeTam(0) + Cst(1)
                                    Else
                                        KeeTam(1) = KeeTam(1) + Cst(1)
                                    End If
                                    KeeTam(2) = KeeTam(2) + KinX.KergodAx(J, 0) - KeeTam(0) - KeeTam(1)
                                Else
                                    If EKtot Then KeeTam(2) = KeeTam(2) + KinX.KergodAx(J, 0)
                                End If
                            End If
                        End If
                        If (KinX.Kapod <> 1 And KinX.Kapod <> 2) Or ((KinX.Kapod = 2 Or KinX.Kapod = 11) And Val(Mon.Text) <> 12) Or ((KinX.Kapod = 1 Or KinX.Kapod = 10) And Val(Mon.Text) <> 4) Then
                            ' For fund "0001" the column comes from Kapod: 1 or 10 go to column 1,
                            ' 2 or 11 to column 2, 3 to column 3 and anything else to column 0.
                            ' For example, Kapod 11 gives N = 11 - 9 = 2.
                            If KinX.Ktameio(J) = "0001" Then
                                Select Case KinX.Kapod
                                    Case 1, 2, 3, 10, 11
                                        N = KinX.Kapod
                                        If N >= 10 Then N = N - 9
                                        ADiaf(K, N) = ADiaf(K, N) + KinX.KergazAx(J, 0) + KinX.KergazAx(J, 1) + KinX.KergodAx(J, 0) + KinX.KergodAx(J, 1) - KeeTam(2) - KinX.KposAxia(J, 0) - KinX.KposAxia(J, 1)
                                    Case Else
                                        N = 0
                                        ADiaf(K, 0) = ADiaf(K, 0) + KinX.KergazAx(J, 0) + KinX.KergazAx(J, 1) + KinX.KergodAx(J, 0) + KinX.KergodAx(J, 1) - KeeTam(2) - KinX.KposAxia(J, 0) - KinX.KposAxia(J, 1)
                                End Select
                                ' The Keee and Kmee deduction goes to the column N chosen just
                                ' above, once per Kins row.
                                If ADiafKe Then
                                    ADiaf(K, N) = ADiaf(K, N) - KinX.Keee - KinX.Kmee(0) - KinX.Kmee(1)
                                    ADiafKe = False
                                End If
                            Else
                                ' All funds other than "0001" are added together in column 4.
                                ADiaf(K, 4) = ADiaf(K, 4) + KinX.KergazAx(J, 0) + KinX.KergazAx(J, 1) + KinX.KergodAx(J, 0) + KinX.KergodAx(J, 1) - KeeTam(2) - KinX.KposAxia(J, 0) - KinX.KposAxia(J, 1)
                            End If
                        End If
                    Next J
                Else
                    ' Same PosEisf rule as in PrtAnal, with EsynErg at Count - 8 and E4690 at
                    ' Count - 6 in this query's column order.
                    Dim XmilPan1 As Boolean = InSynPeriod(KinX.Ketos, KinX.Kmonth) And KinX.ProgCode <> "0001" And RstRslt.Fields(RstRslt.Fields.Count - 8).Value = 1 And (KinX.IergMonth > 100 Or KinX.Kapod <> 6)
                    If XmilPan1 Then
                        PosEisf = SynMonthShare(KinX.Ketos, KinX.Kmonth)
                    End If
                    If (KinX.Kapod = 0 And KinX.Kmonth >= 6 And KinX.Kmonth <= 9 And KinX.Ketos = 2020) And RstRslt.Fields(RstRslt.Fields.Count - 6).Value = 1 Then PosEisf = 0
                    ADiafKe = True
                    For J = 0 To 11
                        K = 0
                        If KinX.KtamEpag(J) = 2 Then K = 1
                        EKtot = TamSynErg(KinX.KtamCod(J), KinX.Ktameio(J), RstRslt.Fields(RstRslt.Fields.Count - 4).Value, RstRslt.Fields(RstRslt.Fields.Count - 7).Value)
                        If (KinX.Kapod <> 1 And KinX.Kapod <> 2) Or ((KinX.Kapod = 2 Or KinX.Kapod = 11) And Val(Mon.Text) <> 12) Or ((KinX.Kapod = 1 Or KinX.Kapod = 10) And Val(Mon.Text) <> 4) Then
                            If KinX.Ktameio(J) = "0001" Then
                                Select Case KinX.Kapod
                                    Case 1, 2, 3, 10, 11
                                        N = KinX.Kapod
                                        If N >= 10 Then N = N - 9
                                        ADiaf(K, N) = ADiaf(K, N) + KinX.KergazAx(J, 0) + KinX.KergazAx(J, 1) + (KinX.KergodAx(J, 0) + KinX.KergodAx(J, 1)) * IIf(EKtot, PosEisf, 1) - KinX.KposAxia(J, 0) - KinX.KposAxia(J, 1)
                                    Case Else
                                        N = 0
                                        ADiaf(K, 0) = ADiaf(K, 0) + KinX.KergazAx(J, 0) + KinX.KergazAx(J, 1) + (KinX.KergodAx(J, 0) + KinX.KergodAx(J, 1)) * IIf(EKtot, PosEisf, 1) - KinX.KposAxia(J, 0) - KinX.KposAxia(J, 1)
                                End Select
                                If ADiafKe Then
                                    ADiaf(K, N) = ADiaf(K, N) - KinX.Keee - KinX.Kmee(0) - KinX.Kmee(1)
                                    ADiafKe = False
                                End If
                            Else
                                ADiaf(K, 4) = ADiaf(K, 4) + KinX.KergazAx(J, 0) + KinX.KergazAx(J, 1) + (KinX.KergodAx(J, 0) + KinX.KergodAx(J, 1)) * IIf(EKtot, PosEisf, 1) - KinX.KposAxia(J, 0) - KinX.KposAxia(J, 1)
                            End If
                        End If
                    Next J
                End If
                ' StrOld holds the trimmed company code; the next row is compared with it to
                ' detect a company change.
                StrOld = Trim(RstRslt.Fields(0).Value)
                RstRslt.MoveNext()
                If RstRslt.EOF Then Exit Do
            Loop
            Call PrtOne_PrtSygg(Prt, ADiaf, Tot)
            Call PrtTot_PrtSygg(Prt, Tot)
            Prt.FixTitles("Υποχρεώσεις Εργοδοτών (Διάστημα:" & Etos.Text & "/" & Mon.Text & ")", 0, False)
            Prt.FixTitles("Α/Α|Εταιρεία                                |T.Π.T.E.                      |A.M.E.              |A.Φ.M.        |Τηλέφωνο    |         IKA|    IKA Δ.Π.|    ΙΚΑ Δ.Χ.|    ΙΚΑ Ε.Α.|  Επικουρικό|      Σύνολο|Εργ.|", 1, True)
            ' 207 is the line width: 3 + 1 + 41 + 31 + 21 + 15 + 13 = 125 characters of company
            ' data, then five amount columns and the total at 13 each, then a four-character
            ' employee count.
            Prt.Initprint(207, 2, 0, 0, True, True, False, "", "Example Company", "")
            Prt.PictPages()
        Else
            ErrMess(18, "", "", 0)
        End If
        RstRslt.Close()
    End Sub

    ''' <summary>
    ''' Prints one company's line, plus a second line for the KtamEpag 2 row when that row has any
    ''' non-zero column, then adds into Tot and zeroes the sums. The cursor moves as in
    ''' PrtOne_PrtAnal: back to the finished company's last row to read its columns, then forward
    ''' again.
    ''' </summary>
    Private Sub PrtOne_PrtSygg(ByRef Prt As Lbprint, ByRef Sums(,) As Integer, ByRef Tot() As Integer)
        Dim Rst1 As New ADODB.Recordset, I As Short

        If RstRslt.EOF Then
            RstRslt.MoveLast()
        Else
            RstRslt.MovePrevious()
        End If
        Rst1.Open("Select Sum(AergazAx+AergodAx) From KinsApd Where Ccode='" & RstRslt.Fields(0).Value & "' And Aetos=" & CStr(Val(Etos.Text)) & " And " & _
                  "Amonth=" & CStr(Val(Mon.Text)) & " And AapodType=9 And " & _
                  "(Ltrim(KinsApd.Apaket)='025' Or Ltrim(KinsApd.Apaket)='047')", MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
        If Not IsDBNull(Rst1.Fields(0).Value) Then Sums(0, 0) = Sums(0, 0) + Rst1.Fields(0).Value
        Rst1.Close()

        ' I1 counts employees by the same rule as in PrtOne_PrtAnal and is printed in the last
        ' four-character column of the first line only.
        Dim I1 As Short = 0
        I = 0
        Rst1.Open("Select Count(*) From Ergaz Where Ccode='" & RstRslt.Fields(0).Value & "' And Eypalorom In (0,1,2,4) And " & _
        "Exists (Select Dapol From ErgDates Where ErgDates.Ccode=Ergaz.Ccode And ErgDates.Ecode=Ergaz.Ecode And " & _
        "(Rtrim(Dapol)='' Or Left(Dapol,6)>='" & Format(Sdate, "yyyyMM") & "'))", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
        If Not IsDBNull(Rst1.Fields(0).Value) Then I1 = Rst1.Fields(0).Value
        Rst1.Close()
        Dim StrD As String = "", StrP As String
        ' Up to twenty characters after the first "0001" in Camt form a column padded to 21.
        Dim PosKin As Byte = InStr(RstRslt.Fields(RstRslt.Fields.Count - 2).Value, "0001")
        If PosKin <> 0 Then StrD = Microsoft.VisualBasic.Mid(RstRslt.Fields(RstRslt.Fields.Count - 2).Value, PosKin + 4, 20)
        I += 1

        StrP = New String(" ", 3 - Len(CStr(I))) & CStr(I) & " " & RstRslt.Fields(RstRslt.Fields.Count - 4).Value & _
                New String(" ", 41 - Len(RstRslt.Fields(RstRslt.Fields.Count - 4).Value)) & _
               RstRslt.Fields(RstRslt.Fields.Count - 5).Value & New String(" ", 31 - Len(RstRslt.Fields(RstRslt.Fields.Count - 5).Value)) & _
                  StrD & New String(" ", 21 - Len(StrD)) & _
               RstRslt.Fields(RstRslt.Fields.Count - 1).Value & New String(" ", 15 - Len(RstRslt.Fields(RstRslt.Fields.Count - 1).Value)) & _
               RstRslt.Fields(RstRslt.Fields.Count - 3).Value & New String(" ", 13 - Len(RstRslt.Fields(RstRslt.Fields.Count - 3).Value))

        For J As Byte = 0 To 1
            ' The second line is left out when its five columns sum to zero.
            If J = 1 And (Sums(J, 0) + Sums(J, 1) + Sums(J, 2) + Sums(J, 3) + Sums(J, 4)) = 0 Then Exit For
            If J = 0 Then
                StrP = New String(" ", 3 - Len(CStr(I))) & CStr(I) & " " & RstRslt.Fields(RstRslt.Fields.Count - 4).Value & _
                New String(" ", 41 - Len(RstRslt.Fields(RstRslt.Fields.Count - 4).Value)) & _
               RstRslt.Fields(RstRslt.Fields.Count - 5).Value & New String(" ", 31 - Len(RstRslt.Fields(RstRslt.Fields.Count - 5).Value)) & _
                  StrD & New String(" ", 21 - Len(StrD)) & _
               RstRslt.Fields(RstRslt.Fields.Count - 1).Value & New String(" ", 15 - Len(RstRslt.Fields(RstRslt.Fields.Count - 1).Value)) & _
               RstRslt.Fields(RstRslt.Fields.Count - 3).Value & New String(" ", 13 - Len(RstRslt.Fields(RstRslt.Fields.Count - 3).Value))
            Else
                ' The second line starts with 45 spaces, Ctpte1 padded to 31 and 49 spaces, which
                ' also reaches character 125, where the amount columns begin.
                StrP = New String(" ", 45) & RstRslt.Fields(RstRslt.Fields.Count - 9).Value & New String(" ", 31 - Len(RstRslt.Fields(RstRslt.Fields.Count - 9).Value)) & New String(" ", 49)

            End If
            For K As Byte = 0 To 4
                StrD = ""
                If Sums(J, K) <> 0 Then
                    StrD = Format(Sums(J, K) / 100, "####,###0.00")
                    If Len(StrD) > 12 Then StrD = New String("*", 12)
                End If
                StrP = StrP & New String(" ", 12 - Len(StrD)) & StrD & " "
            Next
            StrD = Format((Sums(J, 0) + Sums(J, 1) + Sums(J, 2) + Sums(J, 3) + Sums(J, 4)) / 100, "#,###,###0.00")
            If Len(StrD) > 12 Then StrD = New String("*", 12)
            StrP = StrP & New String(" ", 12 - Len(StrD)) & StrD & " "
            ' The employee count is printed only on the first line; a count longer than four
            ' digits prints as asterisks.
            If J = 0 Then
                StrD = I1
            Else
                StrD = ""
            End If
            If Len(StrD) > 4 Then StrD = New String("*", 4)
            StrP = StrP & New String(" ", 4 - Len(StrD)) & StrD
            Prt.PutLine(StrP & "1    ", RstRslt.Fields(0).Value)
            For K As Byte = 0 To 4
                Tot(K) = Tot(K) + Sums(J, K)
            Next
        Next
        Sums(0, 0) = 0 : Sums(0, 1) = 0 : Sums(0, 2) = 0 : Sums(0, 3) = 0
        Sums(0, 4) = 0
        Sums(1, 0) = 0 : Sums(1, 1) = 0 : Sums(1, 2) = 0 : Sums(1, 3) = 0
        Sums(1, 4) = 0
        RstRslt.MoveNext()
        Rst1 = Nothing
    End Sub

    ''' <summary>
    ''' Prints a separator and one total line: 125 spaces, then the five column totals and their
    ''' sum, aligned with the amount columns of the company lines.
    ''' </summary>
    Private Sub PrtTot_PrtSygg(ByRef Prt As Lbprint, ByRef Tot() As Integer)
        Dim StrPrt As String, StrD As String
        Dim J As Byte
        Prt.PutLine(New String(" ", 207) & "1^   ", "")
        StrPrt = New String(" ", 125)
        For J = 0 To 4
            StrD = ""
            If Tot(J) <> 0 Then
                StrD = Format(Tot(J) / 100, "####,###0.00")
                If Len(StrD) > 12 Then StrD = New String("*", 12)
            End If
            StrPrt = StrPrt & New String(" ", 12 - Len(StrD)) & StrD & " "
        Next J
        StrD = Format((Tot(0) + Tot(1) + Tot(2) + Tot(3) + Tot(4)) / 100, "#,###,###0.00")
        If Len(StrD) > 12 Then StrD = New String("*", 12)
        StrPrt = StrPrt & New String(" ", 12 - Len(StrD)) & StrD
        Prt.PutLine(StrPrt & "1    ", "")
    End Sub

    ''' <summary>
    ''' Lists all company names (Cepon) in name order, separated by "|", and opens Lbscroll centred
    ''' in the main window with that list. PrtData reads ScrStr against Ccode in the same Cepon
    ''' order, so both queries must keep the same ordering.
    ''' </summary>
    Private Sub Epilbut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles EpilBut.Click
        Dim XE1 As Short, XE0 As Short
        Dim EidStr As String
        EidStr = ""
        RstRslt.Open("Select Cepon From Company Order By Cepon", MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
        If RstRslt.RecordCount > 0 Then
            RstRslt.MoveFirst()
            Do
                EidStr = EidStr & Trim(RstRslt.Fields(0).Value) & "|"
                RstRslt.MoveNext()
            Loop While Not RstRslt.EOF
        End If
        RstRslt.Close()
        If EidStr <> "" Then
            Lbscroll.MdiParent = Main : Lbscroll.Show()
            ' Centring uses the main client size: a client width of 1000 and a list width of 400
            ' give a left position of 300.
            XE1 = (MainClWid - Lbscroll.Width) / 2
            XE0 = (MainClHei - Lbscroll.Height) / 2
            Lbscroll.InitScroll(XE1, XE0, "Επιλογή Εταιρειών", EidStr, True)
        End If
        ' Keys.F4 is neither 0 nor Keys.F3. The next Activated therefore neither refocuses Ccode(0)
        ' nor loads a searched code.
        KeyPr = System.Windows.Forms.Keys.F4
    End Sub

End Class
