' Checks, for each company in a chosen code range, whether its Φ.Μ.Υ. declaration for a given
' month and year shows as pending on the tax portal, and prints a yes/no report. The form collects
' a start and end code, a wildcard mask, a year, a month and an optional list picked in a scroll
' form. PrtData turns these into a query, opens the shared recordset RstRslt and starts the
' embedded browser. From then on WebBr_DocumentComplete works as a page-driven loop: each finished
' page moves the current company one step through login, role choice, period choice and result
' reading, then logs out and advances the recordset until no rows remain and the report is shown.
Option Strict Off
Option Explicit On

Public Class CheckFmy
    ''' <summary>
    ''' Shared between PrtData, which opens it on the companies to check, and
    ''' WebBr_DocumentComplete, whose current row supplies the credentials, tax number and name for
    ''' each browser step; the page handler acts only while it is open.
    ''' </summary>
    Private RstRslt As New ADODB.Recordset
    Private Prt As Lbprint
    Private SqlStr, Lin, Diast As String
    ''' <summary>
    ''' KeyPr holds the last unmodified key, or F4 after the scroll list, so Activated can tell a
    ''' return from the company search; FldCnt is filled by CountCtrls and bounds Enter/Up/Down
    ''' navigation.
    ''' </summary>
    Private KeyPr, FldCnt As Short
    ''' <summary>
    ''' Only set to False in the shown code, which lets the login page be filled in; the branch at
    ''' the end of the page handler needs it True.
    ''' </summary>
    Private FrstTm As Boolean
    Private Sub Ccode_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ccode.Enter
        Dim Index As Integer = Ccode.GetIndex(eventSender)
        ' Only the mask box (index 2) selects all its text on entry; the range boxes keep the
        ' caret.
        If Index = 2 Then
            Ccode(2).SelectionStart = 0
            Ccode(2).SelectionLength = Ccode(2).MaxLength
        End If
    End Sub
    Private Sub Etos_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Etos.Enter
        Etos.SelectionStart = 0
        Etos.SelectionLength = Etos.MaxLength
    End Sub
    Private Sub Etos_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Etos.Leave
        FixNumTxt(Etos, 0, False)
        ' FixNumTxt runs first; anything shorter than four characters, including empty, falls back
        ' to the year of Sdate.
        If Len(Trim(Etos.Text)) < 4 Then
            Etos.Text = CStr(Year(Sdate))
        End If
    End Sub
    Private Sub Mon_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Mon.Enter
        Mon.SelectionStart = 0
        Mon.SelectionLength = Mon.MaxLength
    End Sub
    Private Sub Mon_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Mon.Leave
        FixNumTxt(Mon, 0, False)
        ' Falls back to the month of Sdate when the value is 0, above 12, or more than six months
        ' before it; e.g. Sdate in month 9 and Mon 2 gives 9-2=7, so Mon becomes 9, while Mon 11
        ' gives -2 and is kept.
        If Val(Mon.Text) = 0 Or Val(Mon.Text) > 12 Or Month(Sdate) - Val(Mon.Text) > 6 Then
            Mon.Text = CStr(Month(Sdate))
        End If
    End Sub
    Private Sub Ccode_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ccode.Leave
        Dim Index As Integer = Ccode.GetIndex(eventSender)
        Dim RstSel As New ADODB.Recordset
        ' Επιλογή εταιρείας
        Select Case Index
            ' The two range boxes are checked against active companies only; an unknown code
            ' clears both code and name so no stale name stays beside it.
            Case 0, 1
                If Trim(Ccode(Index).Text) = "" Then
                    Cepon(Index).Text = ""
                Else
                    ' Single quotes are doubled so a typed quote stays inside the SQL string
                    ' literal.
                    RstSel.Open("Select Cepon From Company Where Cactive=1 And Ccode='" & Replace(Trim(Ccode(Index).Text), "'", "''") & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
                    If RstSel.RecordCount > 0 Then
                        Cepon(Index).Text = RstSel.Fields(0).Value
                    Else
                        Ccode(Index).Text = ""
                        Cepon(Index).Text = ""
                    End If
                    RstSel.Close()
                End If
            Case 2
                ' Αριστερή στοίχιση
                Ccode(2).Text = Trim(Ccode(2).Text)
                ' Pads the mask to ten characters with '*', e.g. "AB" becomes "AB********";
                ' PrtData treats ten stars as no mask.
                Ccode(2).Text = Ccode(2).Text & New String("*"c, 10 - Len(Ccode(2).Text))
        End Select
    End Sub
    Private Sub CompTyp_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CompTyp.CheckStateChanged
        ' Both states clear ScrStr because a picked list is stored by row position in a query
        ' whose rows depend on this filter; the check state, 0 or 1, is also used directly as the
        ' lower bound of Cactive in the queries.
        If CompTyp.CheckState = System.Windows.Forms.CheckState.Unchecked Then
            CompTyp.Text = "Όλες οι Εταιρείες"
            ScrStr = ""
        Else
            CompTyp.Text = "Ενεργές Εταιρείες"
            ScrStr = ""
        End If
    End Sub
    Private Sub CheckFmy_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Sets the global CompSel back to True; Load set it to False while this form is open.
        CompSel = True
        RstRslt = Nothing
    End Sub
    Private Sub Exodos()
        Me.Close()
    End Sub
    Private Sub Find_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Find.Click
        ' The button index is the fifth character of its name, e.g. "Find1" gives 1, so the
        ' matching range box gets focus before F3 is simulated.
        Dim Index As Short = CShort(Mid(eventSender.name, 5, 1))
        Ccode(Index).Focus()
        CheckFmy_KeyDown(Me, New System.Windows.Forms.KeyEventArgs(Keys.F3))
    End Sub
    Private Sub CheckFmy_Activated(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
        If Me.WindowState = System.Windows.Forms.FormWindowState.Minimized Then Exit Sub
        ' After F3 the search form is shown; when this form is activated again, the code in
        ' Gcode(0) is copied into the focused range box, validated through Ccode_Leave, and focus
        ' moves from the start box to the end box or from the end box to the mask.
        If KeyPr = Keys.F3 Then
            If Strings.Left(Me.ActiveControl.Name, 5) = "Ccode" Then
                Dim Index As Short = Ccode.GetIndex(Me.ActiveControl)
                Ccode(Index).Text = Trim(Gcode(0))
                Ccode_Leave(Ccode(Index), New System.EventArgs())
                If Index = 0 Then Ccode(1).Focus() Else Ccode(2).Focus()
            End If
        End If
        ' KeyPr is zero after Load, PrtData, Enter, Up, Down and F10, and then activation puts
        ' focus on the start box.
        If KeyPr = 0 Then Ccode(0).Focus()
    End Sub
    Private Sub ForAll_Click(ByVal sender As Object, ByVal e As EventArgs)
        ' A click on any control other than the Find buttons and other Buttons re-activates the
        ' form, which runs Activated and so reacts to KeyPr.
        If Strings.Left(sender.Name, 4) <> "Find" And Not TypeOf sender Is System.Windows.Forms.Button Then Me.Activate()
    End Sub
    Private Sub Frm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Click
        Me.Activate()
    End Sub
    Private Sub CheckFmy_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim ctrls As New List(Of Control)
        ' Walks the tab order from the form itself to collect the controls, so ForAll_Click is
        ' attached to each.
        Dim next_ctrl As Control = GetNextControl(Me, True)
        ctrls.Add(next_ctrl)
        Do While (Not next_ctrl Is Nothing)
            next_ctrl = GetNextControl(next_ctrl, True)
            If Not (next_ctrl Is Nothing) Then ctrls.Add(next_ctrl)
        Loop
        For Each ctrl As Control In ctrls
            AddHandler ctrl.Click, AddressOf ForAll_Click
        Next
        Me.Top = VB6.TwipsToPixelsY(150)
        Me.Left = VB6.TwipsToPixelsX(160)
        ' These globals are shared with the scroll and search forms and start empty before any
        ' selection.
        ScrStr = ""         'Αρχικοποιούμε
        KeyPr = 0           'Αρχικοποίηση
        CompSel = False     'Αρχικοποίηση για την επιλογή
        WebBr.Width = VB6.TwipsToPixelsX(200)
        WebBr.Height = VB6.TwipsToPixelsY(200)
        Tools.Items(1).Visible = False   ' Δεν έχει σημασία..
        LoadPrtImages(Me, 0, ImgLst, Tools)
        FixColors(Me)           'ΔΙΟΡΘΩΣΗ ΤΩΝ ΧΡΩΜΑΤΩΝ ΤΗΣ ΦΟΡΜΑΣ...
        CountCtrls(Me, FldCnt)
        Etos.Text = CStr(Year(Sdate))
        Mon.Text = CStr(Month(Sdate))
        ' Starts the mask as all stars, meaning no mask.
        Ccode(2).Text = New String("*"c, Ccode(2).MaxLength)
        ' When a current company Scomp is set, both range ends are prefilled with it and
        ' validated, which limits the run to that company.
        If Scomp <> "" Then
            Ccode(0).Text = Scomp
            Ccode_Leave(Ccode(0), New System.EventArgs())
            Ccode(1).Text = Scomp
            Ccode_Leave(Ccode(1), New System.EventArgs())
        End If
    End Sub
    Private Sub CheckFmy_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        ' KeyData carries modifier flags above the low 16 bits, so dividing by &H10000 leaves only
        ' Shift, Ctrl and Alt; any modifier skips all handling.
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        If Shift = 0 Then
            'No shift key is pressed
            Select Case KeyCode
                Case Keys.Enter
                    eventArgs.Handled = True
                    ' Enter and Down move forward through the FldCnt fields from the current tab
                    ' index, Up moves backward; KeyCode is zeroed so KeyPr does not trigger the F3
                    ' logic in Activated.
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
                    If Strings.Left(Me.ActiveControl.Name, 5) = "Ccode" Then
                        ' The search form is offered for the two range boxes, not for the mask.
                        If Ccode.GetIndex(Me.ActiveControl) <= 1 Then
                            LbCompSrch.MdiParent = Main
                            LbCompSrch.Show()
                        End If
                    End If
                Case Keys.F10
                    eventArgs.Handled = True
                    PrtData()
                    KeyCode = 0
            End Select
        End If
        ' Stored for Activated, which runs when the search or scroll form hands focus back.
        KeyPr = KeyCode
    End Sub
    Private Sub Tools_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button1.Click, Button2.Click, Button3.Click
        Dim Itm As System.Windows.Forms.ToolStripItem = eventSender
        ' The action follows the item's position in its strip: positions 0 and 1 print, 2 closes
        ' the form.
        Select Case Itm.Owner.Items.IndexOf(Itm)
            Case 0, 1 : PrtData() ' Εκτύπωση
            Case 2 : Exodos()     ' Εξοδος
        End Select
    End Sub
    Private Sub Epilbut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles EpilBut.Click
        Dim I, J As Short
        Dim vLbl As String = ""
        ' Builds a pipe-separated list of names such as "ALPHA|BETA|", using the same filter and
        ' Cepon order that PrtData later uses, since the picked list is matched by row position.
        RstRslt.Open("Select Cepon From Company Where Cactive>=" & CompTyp.CheckState & " Order By Cepon", MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
        If RstRslt.RecordCount > 0 Then
            RstRslt.MoveFirst()
            Do
                vLbl = vLbl & Trim(RstRslt.Fields(0).Value) & "|"
                RstRslt.MoveNext()
            Loop Until RstRslt.EOF
        End If
        RstRslt.Close()
        If vLbl <> "" Then
            Lbscroll.MdiParent = Main          ' Ορίζει το πάτερ!!!!
            Lbscroll.Show()
            ' Centers the list inside the main window's client area.
            I = (MainClWid - Lbscroll.Width) / 2
            J = (MainClHei - Lbscroll.Height) / 2
            Lbscroll.InitScroll(I, J, "Επιλογή Εταιρειών", vLbl, True)
        End If
        ' F4 keeps Activated from treating the return from the list as a search result.
        KeyPr = Keys.F4
    End Sub
    Private Sub PrtData()
        Dim StmtSel As String
        Dim arZep(2) As String
        Prt = New Lbprint
        ' RstRslt may still be open from an earlier run that did not reach its last company, so it
        ' is closed before reuse.
        If RstRslt.State = ADODB.ObjectStateEnum.adStateOpen Then RstRslt.Close()
        If ScrStr <> "" Then
            SqlStr = "("
            ' Μπορεί να έχει μπει ομαδα εταιρειών!!! αλλά αν είναι μία τότε ....
            If Ccode(0).Text <> Ccode(1).Text Or Ccode(0).Text = "" Then
                RstRslt.Open("Select Ccode From Company Where Cactive>=" & CompTyp.CheckState & " Order By Cepon", MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
                If RstRslt.RecordCount > 0 Then
                    RstRslt.MoveFirst()
                    Dim I As Integer = 1
                    Do
                        ' ScrStr has one character per row of the same ordered query, and "1"
                        ' marks a picked company; with ScrStr "101" and companies A, B, C the text
                        ' becomes "(Ccode='A' Or Ccode='C' Or ".
                        If Mid(ScrStr, I, 1) = "1" Then
                            SqlStr = SqlStr & "Ccode='" & Replace(RstRslt.Fields(0).Value & "", "'", "''") & "' Or "
                        End If
                        RstRslt.MoveNext()
                        I += 1
                    Loop Until RstRslt.EOF
                End If
                RstRslt.Close()
            End If
            ' Cuts the trailing " Or " and closes the bracket, giving "(Ccode='A' Or Ccode='C')";
            ' if nothing was picked the text is just "(" and the filter is dropped.
            If Len(SqlStr) > 3 Then
                SqlStr = Strings.Left(SqlStr, Len(SqlStr) - 4) & ")"
            Else
                SqlStr = ""
            End If
        End If
        KeyPr = 0
        arZep(0) = Ccode(0).Text
        arZep(1) = Ccode(1).Text
        arZep(2) = Ccode(2).Text
        ' Start code, end code and mask go through FixOria with width 10; the query below keeps
        ' only companies in that range whose stored portal username and password are not blank, in
        ' Cepon order.
        FixOria(arZep(0), arZep(1), arZep(2), 10)
        ' ΠΡΟΣΟΧΗ Ενεργές Εταιρείες!!!
        StmtSel = "Select Ccode,Cepon,CtaxisCode,CtaxisPass,CafmTayf,Lafm,Lmemo From Company " _
               & "Where Cactive>=" & CompTyp.CheckState & " And (Ltrim(CtaxisCode)<>'') And (Ltrim(CtaxisPass)<>'') " _
               & "And Ccode>='" & Replace(arZep(0), "'", "''") & "' " _
               & "And Ccode<='" & Replace(arZep(1), "'", "''") & "'"
        If SqlStr <> "" Then StmtSel = StmtSel & " And (" & SqlStr & ")"
        ' A mask of ten stars adds no condition; any other mask is matched with Like.
        If arZep(2) <> New String("*"c, 10) Then StmtSel = StmtSel & " And Ccode Like '" & Replace(arZep(2), "'", "''") & "'"
        StmtSel = StmtSel & " Order By Cepon"
        RstRslt.Open(StmtSel, MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
        ' Only the first row's path is set here; later rows get theirs in the page handler after
        ' each logout.
        If RstRslt.RecordCount > 0 Then
            ProgBar.Value = 1
            ProgBar.Minimum = 0
            ProgBar.Maximum = RstRslt.RecordCount
            TypSend = 1
            ' TypSend picks the portal path for the row: 0 when CafmTayf equals Lafm, otherwise 2
            ' when Lmemo starts with "1", else 1; the page handler reads it to choose between the
            ' taxpayer search and the role page.
            If Trim(RstRslt.Fields(4).Value) = Trim(RstRslt.Fields(5).Value) Then
                TypSend = 0
            Else
                If Strings.Left(RstRslt.Fields(6).Value, 1) = "1" Then
                    TypSend = 2
                End If
            End If
            Prt.MdiParent = Main          ' Ορίζει το πάτερ!!!!
            Prt.Show()
            Prt.InitTitles("LbCompDt", "Εταιρεία")
            ' The run continues asynchronously: each loaded page raises DocumentComplete, which
            ' works on the current row of RstRslt.
            FrstTm = False
            WebBr.Silent = True
            WebBr.Navigate("http://www1.gsis.gr/taxisnet/deduction")
        Else    ' Δεν βρέθηκαν αντίστοιχα στοιχεία...
            ErrMess(18, "", "", 0)
        End If
        ' Cleared so the next run starts without the old selection or filter.
        ScrStr = ""     ' Άδειασμα της σειράς...
        SqlStr = ""     ' Πριν βγείς ξε-εντολή!!!
    End Sub
    Private Sub WebBr_DocumentComplete(ByVal eventSender As System.Object, ByVal eventArgs As AxSHDocVw.DWebBrowserEvents2_DocumentCompleteEvent) Handles WebBr.DocumentComplete
        Dim WebAdd As String = eventArgs.uRL.ToString
        ' On any error the handler lets pending events run and resumes at the next statement, so a
        ' missing page element skips that step instead of ending the handler.
        On Error GoTo PrtErr


        ' Page events before a run starts or after it ends find the recordset closed and do
        ' nothing.
        If WebAdd = "" Or Not RstRslt.State = ADODB.ObjectStateEnum.adStateOpen Then Exit Sub
        ' The login page is filled with the current row's username and password, fields 2 and 3,
        ' and submitted.
        If Strings.Left(WebAdd, 39) = "https://login.gsis.gr/mylogin/login.jsp" And FrstTm = False Then
            With CType(WebBr.Document, MSHTML.HTMLDocument)
                .getElementsByName("username").item(0).value = Trim(RstRslt.Fields(2).Value)
                .getElementsByName("password").item(0).value = Trim(RstRslt.Fields(3).Value)
                Dim ObjInp As MSHTML.HTMLButtonElement = .getElementsByName("btn_login").item(0)
                ObjInp.click()
            End With
        End If
        If WebAdd = "https://www1.gsis.gr/taxisnet/deduction/protected/displayAgentTaxpayerList.htm" Then
            ' In the taxpayer list, paths 0 and 2 go to the role page, while path 1 types the
            ' row's CafmTayf into the search field and clicks the first submit input.
            Select Case TypSend
                Case 0, 2
                    WebBr.Navigate("https://www1.gsis.gr/taxisnet/deduction/protected/displayActorRoles.htm")
                Case 1
                    With CType(WebBr.Document, MSHTML.HTMLDocument)
                        .getElementsByName("taxpayerVatNumberPattern").item(0).value = RstRslt.Fields(4).Value
                        For I As Integer = 0 To .all.length - 1
                            If .all.item(I).GetType().Name = "HTMLInputElementClass" Then
                                Dim ObjInp As MSHTML.HTMLButtonElement = .all.item(I)
                                If ObjInp.tagName = "INPUT" Then
                                    If ObjInp.type = "submit" Then
                                        ObjInp.click()
                                        Exit For
                                    End If
                                End If
                            End If
                        Next I
                    End With
            End Select
        End If
        If WebAdd = "https://www1.gsis.gr/taxisnet/deduction/protected/displayActorRoles.htm" Then
            With CType(WebBr.Document, MSHTML.HTMLDocument)
                ' On the role page path 0 clicks the chooseIndividual button and path 2 the
                ' chooseActAs button.
                If TypSend = 0 Then
                    Dim ObjInp As MSHTML.HTMLInputElement = .all.item("_eventId_chooseIndividual")
                    ObjInp.click()
                End If
                If TypSend = 2 Then
                    Dim ObjInp As MSHTML.HTMLInputElement = .all.item("_eventId_chooseActAs")
                    ObjInp.click()
                End If
            End With
        End If
        ' The legal-entity list, like the search results below, is scanned for the first link
        ' whose trimmed text equals the row's CafmTayf, and that link is clicked.
        If WebAdd = "https://www1.gsis.gr/taxisnet/deduction/protected/displayLegalEntitiesList.htm" Then
            With CType(WebBr.Document, MSHTML.HTMLDocument)
                For I As Integer = 0 To .all.length - 1
                    If .all.item(I).GetType().Name = "HTMLAnchorElementClass" Then
                        Dim ObjInp As MSHTML.HTMLAnchorElement = .all.item(I)
                        If ObjInp.tagName = "A" Then
                            If Trim(ObjInp.innerText) = RstRslt.Fields(4).Value Then
                                ObjInp.click()
                                Exit For
                            End If
                        End If
                    End If
                Next I
            End With
        End If
        If Strings.Left(WebAdd, 103) = "https://www1.gsis.gr/taxisnet/deduction/protected/displayAgentTaxpayerList.htm?taxpayerVatNumberPattern" Then
            With CType(WebBr.Document, MSHTML.HTMLDocument)
                For I As Integer = 0 To .all.length - 1
                    If .all.item(I).GetType().Name = "HTMLAnchorElementClass" Then
                        Dim ObjInp As MSHTML.HTMLAnchorElement = .all.item(I)
                        If ObjInp.tagName = "A" Then
                            If Trim(ObjInp.innerText) = RstRslt.Fields(4).Value Then
                                ObjInp.click()
                                Exit For
                            End If
                        End If
                    End If
                Next I
            End With
        End If
        ' The declaration-type page is bypassed by navigating straight to the period types of the
        ' temporary Φ.Μ.Υ. declaration for the year in Etos.
        If Strings.Left(WebAdd, 77) = "https://www1.gsis.gr/taxisnet/deduction/protected/displayDeclarationTypes.htm" Then
            WebBr.Navigate("https://www1.gsis.gr/taxisnet/deduction/protected/displayPeriodTypes.htm?declarationType=deductFMYTemporary&year=" & Etos.Text)
        End If
        If Strings.Left(WebAdd, 72) = "https://www1.gsis.gr/taxisnet/deduction/protected/displayPeriodTypes.htm" Then
            Dim Lingo As Boolean
            With CType(WebBr.Document, MSHTML.HTMLDocument)
                For I As Integer = 0 To .all.length - 1
                    If .all.item(I).GetType().Name = "HTMLInputElementClass" Then
                        Dim ObjInp As MSHTML.HTMLButtonElement = .all.item(I)
                        If IsNothing(ObjInp) = False Then
                            ' The period button depends on the globals EntApo and EntEos: EntApo 0
                            ' picks the first "Μήνας" input, a difference of 1 picks "Δίμηνο", a
                            ' difference of 5 picks "Εξάμηνο".
                            If (Strings.Left(Trim(.all.item(I).value), 5) = "Μήνας" And EntApo = 0) Or _
                               (Strings.Left(Trim(.all.item(I).value), 6) = "Δίμηνο" And EntEos - EntApo = 1) Or _
                               (Strings.Left(Trim(.all.item(I).value), 7) = "Εξάμηνο" And EntEos - EntApo = 5) Then
                                Lingo = True
                                ObjInp.click()
                                Exit For
                            End If
                        End If
                    End If
                Next I
            End With
            ' If no button matched, the handler leaves without clicking, so no further page is
            ' requested for this company.
            If Not Lingo Then Exit Sub
        End If
        If Strings.Left(WebAdd, 79) = "https://www1.gsis.gr/taxisnet/deduction/protected/displayLiabilitiesForYear.htm" Then
            With CType(WebBr.Document, MSHTML.HTMLDocument)
                Dim EvrEna As Boolean = False
                For I As Integer = 0 To .all.length - 1
                    If .all.item(I).GetType().Name = "HTMLDivElementClass" Then
                        Dim ObjInp As MSHTML.HTMLDivElement = .all.item(I)
                        If IsNothing(ObjInp) = False Then
                            If Strings.Left(Trim(ObjInp.innerText), 7) = "Υποβολή" Then
                                ' Looks for a div starting with "Υποβολή" whose HTML contains the
                                ' period as two-digit month, slash and year; Mon "3" is padded to
                                ' "03".
                                If InStr(1, ObjInp.outerHTML, IIf(Mon.Text <= 9, "0" & Mon.Text, Mon.Text) & "/" & Etos.Text) Then
                                    ' The name is padded to 41 columns to line up under the
                                    ' header, e.g. a 30-character name gets 11 spaces; a match
                                    ' marks the company OXI, no match marks it ΝΑΙ.
                                    Lin = RstRslt.Fields(1).Value & New String(" ", 41 - Len(RstRslt.Fields(1).Value)) & " OXI  "
                                    EvrEna = True
                                    Exit For
                                End If
                            End If
                        End If
                    End If
                Next I
                If EvrEna = False Then
                    Lin = RstRslt.Fields(1).Value & New String(" ", 41 - Len(RstRslt.Fields(1).Value)) & " ΝΑΙ  "
                End If
                ' Each report line carries the row's Ccode as its second argument.
                Prt.PutLine(Lin & "1    ", RstRslt.Fields(0).Value)
            End With
            ' Logout is requested before the recordset moves on; when the login page later
            ' completes, its handler enters the credentials of the new current row.
            WebBr.Navigate("www1.gsis.gr/taxisnet/deduction/logout.htm")
            RstRslt.MoveNext()
            ' After the last company the recordset is closed, which also stops further page events
            ' from acting, and the report titles and pages are built.
            If RstRslt.EOF Then
                RstRslt.Close()
                Prt.FixTitles("Ελεγχος Αποστολής Φ.Μ.Υ. (" & Mon.Text & "/" & Etos.Text & ")", 0, False)
                Prt.FixTitles("Εταιρεία                                |Φ.Μ.Υ.|", 1, True)
                Prt.Initprint(48, 2, 0, 0, False, False, False, "", "", "")
                Prt.PictPages()
                Exit Sub
            End If
            ' Same path rule as in PrtData, now for the next row.
            TypSend = 1         ' Πριν προχωρήσεις...
            If Trim(RstRslt.Fields(4).Value) = Trim(RstRslt.Fields(5).Value) Then
                TypSend = 0
            Else
                If Strings.Left(RstRslt.Fields(6).Value, 1) = "1" Then
                    TypSend = 2
                End If
            End If
            ProgBar.Value += 1
        End If
        ' Restarts from the portal's entry page when FrstTm is True.
        If Strings.Left(WebAdd, 39) = "https://login.gsis.gr/mylogin/login.jsp" And FrstTm = True Then
            FrstTm = False
            WebBr.Navigate("http://www1.gsis.gr/taxisnet/deduction")
        End If
        Exit Sub
PrtErr:
        System.Windows.Forms.Application.DoEvents()
        Dim ErrVal As Integer = Err.Number
        Resume Next
    End Sub
End Class
