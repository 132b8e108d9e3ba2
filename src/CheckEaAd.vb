' Builds a leave-balance or leave-allowance report for one year and month, chosen by the global
' CheckSel, over ranges of company and employee codes. The Leave handlers check each typed code
' against the database and show its name, and FixAll keeps the employee inputs enabled only while
' a single company is chosen. F3 opens a search form; when this form is reactivated, Activated
' copies the picked code back from the global Gcode array. PrtData runs one joined query, works
' out day counts for each employee through shared routines, and writes fixed-width lines to an
' Lbprint window.
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Public Class CheckEaAd

    ''' <summary>
    ''' Holds the last unmodified key code seen by KeyDown, with navigation and F10 stored as 0.
    ''' Activated reads it to tell a return from an F3 search (value F3) from the first activation
    ''' (value 0).
    ''' </summary>
    Dim KeyPr As Short   'Last key pressed
    Dim FldCnt As Short   'Number of Form controls
    ''' <summary>
    ''' Shared by both Leave handlers, which open and close it within one call. FormClosing sets it
    ''' to Nothing, and the IsNothing guards then skip lookups that fire during closing.
    ''' </summary>
    Dim RstRslt As New ADODB.Recordset   'Recordset

    ''' <summary>
    ''' Only the pattern box (index 2) selects its whole text on entry, so typing replaces the star
    ''' pattern.
    ''' </summary>
    Private Sub Ecode_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ecode.Enter
        Dim Index As Short = Ecode.GetIndex(eventSender)
        Select Case Index
            Case 2
                Me.Ecode(2).SelectionStart = 0 : Me.Ecode(2).SelectionLength = Me.Ecode(2).MaxLength
        End Select
    End Sub

    ''' <summary>
    ''' Index 0 and 1 are the From/To employee codes, looked up together with the matching company
    ''' box Ccode(Index). Index 2 is a Like pattern padded with stars, e.g. "12" becomes
    ''' "12********".
    ''' </summary>
    Private Sub Ecode_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ecode.Leave
        If IsNothing(RstRslt) Then Exit Sub
        Dim Index As Short = Ecode.GetIndex(eventSender)
        Select Case Index
            Case 0, 1
                ' A blank code clears the name and leaves the Sub, so FixAll does not run on this
                ' path.
                If Trim(Ecode(Index).Text) = "" Then Eepon(Index).Text = "" : Exit Sub
                ' Apostrophes are doubled so a code containing a quote stays inside its SQL string
                ' literal.
                RstRslt.Open("Select Eepon,Eonoma From Ergaz Where Ccode='" & Replace(Trim(Ccode(Index).Text), "'", "''") & "' And Ecode='" & Replace(Trim(Ecode(Index).Text), "'", "''") & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
                If RstRslt.RecordCount > 0 Then
                    Eepon(Index).Text = Trim(RstRslt.Fields(0).Value) & " " & Trim(RstRslt.Fields(1).Value)
                Else
                    ' An unknown code is wiped, so the range limits never hold a code missing from
                    ' Ergaz.
                    Me.Ecode(Index).Text = "" : Eepon(Index).Text = ""
                End If
                RstRslt.Close()
            Case 2
                ' Padding to 10 characters makes an untouched or emptied box equal ten stars,
                ' which PrtData treats as "no pattern filter".
                Me.Ecode(2).Text = Trim(Me.Ecode(2).Text) : Me.Ecode(2).Text &= New String("*", 10 - Len(Me.Ecode(2).Text))
        End Select
        FixAll()
    End Sub

    Private Sub Ccode_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ccode.Enter
        Dim Index As Short = Ccode.GetIndex(eventSender)
        Select Case Index
            Case 2
                Me.Ccode(2).SelectionStart = 0 : Me.Ccode(2).SelectionLength = Me.Ccode(2).MaxLength
        End Select
    End Sub

    ''' <summary>
    ''' Works like Ecode_Leave but checks Company and shows Cepon. A blank code uses Exit Select
    ''' instead of Exit Sub, so FixAll still runs and can disable the employee fields.
    ''' </summary>
    Private Sub Ccode_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ccode.Leave
        If IsNothing(RstRslt) Then Exit Sub
        Dim Index As Short = Ccode.GetIndex(eventSender)
        Select Case Index
            Case 0, 1
                If Trim(Ccode(Index).Text) = "" Then Cepon(Index).Text = "" : Exit Select
                RstRslt.Open("Select Cepon From Company Where Ccode='" & Replace(Trim(Ccode(Index).Text), "'", "''") & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
                If RstRslt.RecordCount > 0 Then
                    Cepon(Index).Text = RstRslt.Fields(0).Value
                Else
                    Me.Ccode(Index).Text = "" : Cepon(Index).Text = ""
                End If
                RstRslt.Close()
            Case 2
                Me.Ccode(2).Text = Trim(Me.Ccode(2).Text) : Me.Ccode(2).Text &= New String("*", 10 - Len(Me.Ccode(2).Text))
        End Select
        FixAll()
    End Sub

    ''' <summary>
    ''' Sets the global CompSel back to True. Load had set it to False while this form was open.
    ''' </summary>
    Private Sub CheckEaAd_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        CompSel = True
        RstRslt = Nothing   'Unload communication
    End Sub
    Private Sub Exodos()
        Me.Close()
    End Sub

    Private Sub Etos_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Etos.Enter
        Me.Etos.SelectionStart = 0 : Me.Etos.SelectionLength = Me.Etos.MaxLength
    End Sub

    ''' <summary>
    ''' FixNumTxt runs first to normalise the text. Anything shorter than four characters, including
    ''' blank, falls back to the year of Sdate.
    ''' </summary>
    Private Sub Etos_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Etos.Leave
        FixNumTxt(Etos, 0, False)
        If Len(Trim(Etos.Text)) < 4 Then Etos.Text = Year(Sdate)
    End Sub

    Private Sub Find_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Find.Click
        ' The button index comes from the fifth character of its name, e.g. "Find2" gives 2, which
        ' focuses Ecode(0). Find0/Find1 focus Ccode(0)/Ccode(1).
        Dim Index As Short = CShort(Mid(eventSender.Name, 5, 1))
        If Index <= 1 Then Ccode(Index).Focus()
        If Index >= 2 Then Ecode(Index - 2).Focus()
        ' Calls KeyDown with F3 directly so the click takes the same search path as the key, and
        ' KeyPr ends up as F3.
        CheckEaAd_KeyDown(Me, New System.Windows.Forms.KeyEventArgs(Keys.F3))
    End Sub

    ''' <summary>
    ''' After the search form closes and this form becomes active again, KeyPr = F3 means a pick may
    ''' be waiting in Gcode.
    ''' </summary>
    Private Sub CheckEaAd_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
        If Me.WindowState = FormWindowState.Minimized Then Exit Sub
        If KeyPr = System.Windows.Forms.Keys.F3 Then
            If Microsoft.VisualBasic.Left(Me.ActiveControl.Name, 5) = "Ccode" Then
                ' Gcode(0) holds the company chosen in the company search. Running Ccode_Leave
                ' validates it and fills the name before focus moves on.
                If Trim(Gcode(0)) <> "" Then
                    Ccode(Me.Ccode.GetIndex(Me.ActiveControl)).Text = Gcode(0)
                    Ccode_Leave(Ccode(Me.Ccode.GetIndex(Me.ActiveControl)), New System.EventArgs())
                End If
                ' Focus moves from the From box to the To box, and from the To box to the pattern
                ' box.
                If Me.Ccode.GetIndex(Me.ActiveControl) = 0 Then
                    Ccode(1).Focus()
                Else
                    Ccode(2).Focus()
                End If
            End If
            If Microsoft.VisualBasic.Left(Me.ActiveControl.Name, 5) = "Ecode" Then
                ' Gcode(11) carries the company code in characters 1-10 and the employee code in
                ' 11-20. The employee is taken only if the company part matches Ccode(0), the
                ' single company FixAll allows.
                If Trim(Microsoft.VisualBasic.Left(Gcode(11), 10)) = Trim(Ccode(0).Text) Then
                    Ecode(Me.Ecode.GetIndex(Me.ActiveControl)).Text = Trim(Mid(Gcode(11), 11, 10))
                    Ecode_Leave(Ecode(Me.Ecode.GetIndex(Me.ActiveControl)), New System.EventArgs())
                    If Me.Ecode.GetIndex(Me.ActiveControl) = 0 Then
                        Ecode(1).Focus()
                    Else
                        Ecode(2).Focus()
                    End If
                End If
            End If
        End If
        ' KeyPr is 0 on first show and again after PrtData resets it, so focus then goes back to
        ' the first company box.
        If KeyPr = 0 Then   'First Time
            Me.Ccode(0).Focus()
        End If
    End Sub

    ''' <summary>
    ''' Wired to every control in Load. A click activates the form unless the control is a Button or
    ''' its name starts with "Find".
    ''' </summary>
    Private Sub ForAll_Click(ByVal sender As Object, ByVal e As EventArgs)
        If Microsoft.VisualBasic.Left(sender.Name, 4) <> "Find" And Not TypeOf sender Is System.Windows.Forms.Button Then
            Me.Activate()
        End If
    End Sub

    Private Sub Frm_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Click
        Me.Activate()
    End Sub

    Private Sub CheckEaAd_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' Walks the controls in tab order with GetNextControl until it returns Nothing, so nested
        ' controls are included too.
        Dim ctls As New List(Of Control)
        Dim ctl As Control = GetNextControl(Me, True)
        ctls.Add(ctl)
        While ctl IsNot Nothing
            ctl = GetNextControl(ctl, True)
            If ctl IsNot Nothing Then
                ctls.Add(ctl)
            End If
        End While
        For Each ctl In ctls 'Προσθέτουμε τα clicks στις φόρμες
            AddHandler ctl.Click, AddressOf ForAll_Click
        Next
        ' The fixed position is given in twips and converted to pixels.
        Me.Top = VB6.TwipsToPixelsY(150)
        Me.Left = VB6.TwipsToPixelsX(160)

        KeyPr = 0   'Key pressed
        CompSel = False
        Me.Tools.Items.Item(1).Visible = False   'No print option
        LoadPrtImages(Me, 0, Me.ImgLst, Me.Tools)
        FixColors(Me)   'Colors
        ' FldCnt is filled here and later passed to the Lbmodule Enter/Up/Down navigation.
        CountCtrls(Me, FldCnt)   'Number of controls
        Me.Warn.BackColor = System.Drawing.ColorTranslator.FromOle(&H80FFFF)
        ' CheckSel = 1 picks the allowance variant. It also decides the title, the eligibility
        ' flag position, Kapod and the report columns in PrtData.
        If CheckSel = 1 Then   'Επιδόματος Αδείας
            Me.Text = Me.Text & " Επιδόματος Αδείας"
        Else
            Me.Text = Me.Text & " Αδειών"
        End If
        Me.Etos.Text = Year(Sdate)
        Me.Mon.Text = "12"
        ' Pattern boxes start as all stars, meaning no Like filter.
        Me.Ccode(2).Text = New String("*", Me.Ccode(2).MaxLength)
        Me.Ecode(2).Text = New String("*", Me.Ecode(2).MaxLength)

        ' A preset company in Scomp fills both range limits through the normal Leave lookup. With
        ' equal limits, FixAll then enables the employee fields.
        If Scomp <> "" Then
            Ccode(0).Text = Scomp : Ccode_Leave(Ccode(0), New System.EventArgs())
            Ccode(1).Text = Scomp : Ccode_Leave(Ccode(1), New System.EventArgs())
        End If
        FixAll()   'Proper form's control access state
    End Sub

    Private Sub CheckEaAd_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        ' KeyData keeps the modifier keys above bit 16, so the quotient is nonzero whenever Shift,
        ' Ctrl or Alt is held. Only plain keys are handled.
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        If Shift = 0 Then
            Select Case KeyCode
                Case System.Windows.Forms.Keys.Enter   'Simulate Tab key
                    eventArgs.Handled = True
                    Lbmodule.KeyDown(Me, FldCnt, Me.ActiveControl.TabIndex, True)
                    KeyCode = 0
                Case System.Windows.Forms.Keys.Up   'Simulate shift+Tab key
                    eventArgs.Handled = True
                    Lbmodule.KeyUp(Me, FldCnt, Me.ActiveControl.TabIndex, True)
                    KeyCode = 0
                Case System.Windows.Forms.Keys.Down   'Simulate Tab key
                    eventArgs.Handled = True
                    Lbmodule.KeyDown(Me, FldCnt, Me.ActiveControl.TabIndex, True)
                    KeyCode = 0
                Case System.Windows.Forms.Keys.Escape   'Escape
                    eventArgs.Handled = True
                    Exodos()
                Case System.Windows.Forms.Keys.F3   'F3 - Αναζήτηση
                    eventArgs.Handled = True
                    ' The search form opens only from the From/To boxes, not the pattern boxes.
                    ' Activated reads its result later.
                    If Microsoft.VisualBasic.Left(Me.ActiveControl.Name, 5) = "Ccode" Then
                        If Me.Ccode.GetIndex(Me.ActiveControl) <= 1 Then
                            LbCompSrch.MdiParent = Main
                            LbCompSrch.Show()
                        End If
                    End If
                    If Microsoft.VisualBasic.Left(Me.ActiveControl.Name, 5) = "Ecode" Then
                        If Me.Ecode.GetIndex(Me.ActiveControl) <= 1 Then
                            ErgSrch.MdiParent = Main
                            ErgSrch.Show()
                        End If
                    End If
                Case System.Windows.Forms.Keys.F10   'F10 - Τύπωμα
                    eventArgs.Handled = True
                    PrtData()
                    KeyCode = 0
            End Select
        End If
        ' KeyCode is zeroed for Enter, arrows and F10, so only F3 (or Escape) is remembered for
        ' Activated.
        KeyPr = KeyCode
    End Sub

    Private Sub Mon_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Mon.Enter
        Me.Mon.SelectionStart = 0 : Me.Mon.SelectionLength = Me.Mon.MaxLength
    End Sub

    Private Sub Mon_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Mon.Leave
        FixNumTxt(Mon, 0, False)
        ' Blank, 0 or any value above 12 resets the month to the month of Sdate. Load starts it at
        ' 12.
        If Val(Me.Mon.Text) = 0 Or Val(Me.Mon.Text) > 12 Then Me.Mon.Text = Month(Sdate)
    End Sub

    Private Sub Tools_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button1.Click, Button2.Click, Button3.Click
        Dim Button As System.Windows.Forms.ToolStripItem = eventSender
        ' The action follows the item's position in its owning toolstrip. Positions 0 and 1 print
        ' with PopSelected set to 1 or 2, and position 2 closes the form.
        Select Case Button.Owner.Items.IndexOf(Button)
            Case 0, 1   'Print
                PopSelected = Button.Owner.Items.IndexOf(Button) + 1
                PrtData()
            Case 2   'Exit
                Exodos()
        End Select
    End Sub

    Private Sub PrtData()
        Dim Klin As Kinrec   'Lin record
        Dim Kerg As Kinrec   'Ergaz record
        Dim HmExonas, Nmeres As Integer   'Days from calculation
        Dim Prt As New Lbprint   'Printed text
        Dim Titles As Boolean   'Is there data
        Dim RstLoc As New ADODB.Recordset   'Recordset
        Dim Data As String
        Dim Strsql As String
        Dim DataApox As String   'Date of leaving
        Dim DataKin As String   'Curent record Ergazomenos
        Dim Titisi As String   'Curent company
        Dim ProsOri(2), ApoOri(2) As String   'Companies and employees Criteria strings
        Dim I As Short

        ' On any error the handler shows the message and resumes at the next statement, so a
        ' failure inside one record does not end the loop.
        On Error GoTo ErrHand
        Klin.Initialize()
        Kerg.Initialize()
        ' Resetting KeyPr makes the next activation focus the first company box.
        KeyPr = 0   'First Time
        Titisi = ""
        DataKin = ""
        Titles = False
        'Criteria
        ProsOri(0) = Me.Ccode(0).Text : ProsOri(1) = Me.Ccode(1).Text : ProsOri(2) = Me.Ccode(2).Text : FixOria(ProsOri(0), ProsOri(1), ProsOri(2), 10)
        ' Both code ranges are taken from the boxes and passed with their pattern to FixOria with
        ' width 10 before they go into the query.
        ApoOri(0) = Me.Ecode(0).Text : ApoOri(1) = Me.Ecode(1).Text : ApoOri(2) = Me.Ecode(2).Text : FixOria(ApoOri(0), ApoOri(1), ApoOri(2), 10)
        ' Only active companies are included, employees with EypalOrom up to 2 and Eoikodom 0,
        ' inside both code ranges. Company.Cepon is the last column, which the group header line
        ' reads by position.
        Strsql = "Select Ergaz.*,Company.Cepon From Ergaz Inner Join Company On Ergaz.Ccode=Company.Ccode Where Company.Cactive=1 And Ergaz.EypalOrom<=2 And Ergaz.Eoikodom=0 And Ergaz.Ccode>='" & Replace(ProsOri(0), "'", "''") & "' And Ergaz.Ccode<='" & Replace(ProsOri(1), "'", "''") & "' And Ergaz.Ecode>='" & Replace(ApoOri(0), "'", "''") & "' And Ergaz.Ecode<='" & Replace(ApoOri(1), "'", "''") & "'"
        ' The Like filter is added only when the pattern is not ten stars, matching the padding
        ' done in the Leave handlers.
        If Me.Ccode(2).Text <> New String("*", 10) Then Strsql = Strsql & " And Ergaz.Ccode Like '" & Replace(ProsOri(2), "'", "''") & "'"
        If Me.Ecode(2).Text <> New String("*", 10) Then Strsql = Strsql & " And Ergaz.Ecode Like '" & Replace(ApoOri(2), "'", "''") & "'"
        ' Sorting by company first lets the loop print one header each time Fields(0) changes.
        Strsql = Strsql & " Order By Ergaz.Ccode,Ergaz.Eypo,Ergaz.Eepon"

        RstLoc.Open(Strsql, MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
        If RstLoc.RecordCount > 0 Then
            RstLoc.MoveFirst()
            Do Until RstLoc.EOF
                'Remainder of the previous year
                Call LoadDtComp(RstLoc.Fields(0).Value, CShort(Val(Me.Etos.Text) - 1))  'Company properties
                ' These hold the previous-year remainder in thousandths of a day. They stay 0
                ' unless the 2021 branch below sets one of them.
                Dim HmerExonas As Long = 0, Khem2020 As Long = 0
                ' For 2021 only, and only when the company property Cadia20 is 1, December of the
                ' previous year is worked out the same way. Its Khmeres becomes Khem2020
                ' (allowance) or HmerExonas (leave).
                If Val(Me.Etos.Text) = 2021 And GlComp.Cadia20 = 1 Then
                    Kerg.Ketos = CShort(Val(Me.Etos.Text) - 1) : Kerg.Kmonth = 12   'Month
                    Call LoadKinErg(Kerg, RstLoc, True, False, True, False, False)
                    DataApox = ""
                    ' Scans hire slots from 9 down to 0. The highest filled slot is the latest
                    ' employment, and its leaving date, if any, becomes DataApox.
                    For I = 9 To 0 Step -1
                        If Kerg.Iproslipsi(I) <> "" Then
                            If Kerg.Iapoxorisi(I) <> "" Then DataApox = Kerg.Iapoxorisi(I)
                            Exit For
                        End If
                    Next I
                    If CheckSel = 1 Then Kerg.Kapod = 3 Else Kerg.Kapod = 6 'Επιδομα αδειας
                    ' The employee qualifies if a first hire date exists, there is no leaving date
                    ' or it falls in or after the selected year, and hiring was in or before that
                    ' year. The character at position 16 - CheckSel of field 64 must also be "1":
                    ' position 15 for the allowance, 16 for leave. The year tests compare the
                    ' first four characters as text.
                    If Kerg.Iproslipsi(0) <> "" And (DataApox = "" Or Mid(DataApox, 1, 4) >= Me.Etos.Text) And Mid(Kerg.Iproslipsi(0), 1, 4) <= Me.Etos.Text And Mid(CStr(RstLoc.Fields(64).Value), 16 - CheckSel, 1) = "1" Then
                        Kerg.IsumDays = RstLoc.Fields(94).Value + SumDays(Kerg.Ccode, Kerg.Ecode, Kerg.Iproslipsi(0), Kerg.IsymbStart, Kerg.Ketos, Kerg.Kmonth, False, False, False, 0, 0, False)   'Add days to table
                        Call CalcDays(Kerg, HmExonas, Nmeres, False, True, False, True, True, True, True, False)
                        If CheckSel = 1 Then
                            Khem2020 = Kerg.Khmeres
                        Else
                            HmerExonas = Kerg.Khmeres
                        End If
                    End If
                End If

                Call LoadDtComp(RstLoc.Fields(0).Value, CShort(Val(Me.Etos.Text)))  'Company properties
                ' Current period: the selected year and month. The same slot scan and eligibility
                ' test as the previous-year block follow.
                Kerg.Ketos = CShort(Val(Me.Etos.Text)) : Kerg.Kmonth = CByte(Val(Me.Mon.Text))   'Month
                Call LoadKinErg(Kerg, RstLoc, True, False, True, False, False)
                DataApox = ""
                For I = 9 To 0 Step -1
                    If Kerg.Iproslipsi(I) <> "" Then
                        If Kerg.Iapoxorisi(I) <> "" Then DataApox = Kerg.Iapoxorisi(I)
                        Exit For
                    End If
                Next I
                If CheckSel = 1 Then Kerg.Kapod = 3 Else Kerg.Kapod = 6 'Επιδομα αδειας
                If Kerg.Iproslipsi(0) <> "" And (DataApox = "" Or Mid(DataApox, 1, 4) >= Me.Etos.Text) And Mid(Kerg.Iproslipsi(0), 1, 4) <= Me.Etos.Text And Mid(CStr(RstLoc.Fields(64).Value), 16 - CheckSel, 1) = "1" Then
                    If Titisi <> RstLoc.Fields(0).Value Then Call LoadDtComp(RstLoc.Fields(0).Value, CShort(Val(Me.Etos.Text)))  'Company properties

                    Kerg.IsumDays = RstLoc.Fields(94).Value + SumDays(Kerg.Ccode, Kerg.Ecode, Kerg.Iproslipsi(0), Kerg.IsymbStart, Kerg.Ketos, Kerg.Kmonth, False, False, False, 0, 0, False)   'Add days to table

                    ' The fifth argument is True only for month 12.
                    Call CalcDays(Kerg, HmExonas, Nmeres, False, Kerg.Kmonth = 12, False, True, False, True, False, False)

                    ' And binds tighter than Or. Leave needs at least 1000 thousandths (one whole
                    ' day) left, counting the previous year, while the allowance prints on any
                    ' nonzero value.
                    If Kerg.Khmeres + HmerExonas >= 1000 And CheckSel = 0 Or Kerg.Khmeres + Khem2020 <> 0 And CheckSel = 1 Then
                        ' The print window is created only on the first printed line, so an empty
                        ' result opens no window.
                        If Not Titles Then
                            Prt.MdiParent = Main   'It belongs to Main`s window
                            Prt.Show()
                            Prt.InitTitles("LbCompDt  ErgDt", "Εταιρεία  Εργ/μενοι")
                        End If
                        Titles = True
                        ' When the company changes, a separator line is printed (except before the
                        ' first company) and then a header with Cepon padded to 121 columns. The
                        ' 1# and 1^ suffixes are passed on to Lbprint.
                        If Titisi <> RstLoc.Fields(0).Value Then
                            If Titisi <> "" Then Prt.PutLine(New String(" ", 121) & "1#   ", "")
                            Prt.PutLine(RstLoc.Fields(RstLoc.Fields.Count - 1).Value & New String(" ", 121 - Len(RstLoc.Fields(RstLoc.Fields.Count - 1).Value)) & "1^   ", RstLoc.Fields(0).Value)
                        End If   'Different Ccode
                        Titisi = RstLoc.Fields(0).Value
                        'Print record
                        DataKin = Microsoft.VisualBasic.Left(Trim(RstLoc.Fields(1).Value) & " " & RstLoc.Fields(2).Value, 31)
                        ' Each column is cut to its width and padded with spaces, so the columns
                        ' line up.
                        DataKin = DataKin & New String(" ", 32 - Len(Microsoft.VisualBasic.Left(Trim(RstLoc.Fields(1).Value) & " " & RstLoc.Fields(2).Value, 31)))
                        DataKin = DataKin & Microsoft.VisualBasic.Left(RstLoc.Fields(3).Value, 10) & New String(" ", 11 - Len(Microsoft.VisualBasic.Left(RstLoc.Fields(3).Value, 10)))
                        DataKin = DataKin & Microsoft.VisualBasic.Left(RstLoc.Fields(5).Value, 10) & New String(" ", 11 - Len(Microsoft.VisualBasic.Left(RstLoc.Fields(5).Value, 10)))
                        ' Hire dates are stored as yyyymmdd and printed as dd/mm/yyyy.
                        DataKin = DataKin & Mid(Kerg.Iproslipsi(0), 7, 2) & "/" & Mid(Kerg.Iproslipsi(0), 5, 2) & "/" & Mid(Kerg.Iproslipsi(0), 1, 4) & " "   'Date of hiring
                        ' Years of service = IgenProyp / 300 plus the years since hire, truncated.
                        ' E.g. IgenProyp 600, year 2021, hired 2015 gives 2 + 6 = 8.
                        Data = Format(Int(Kerg.IgenProyp / 300 + Kerg.Ketos - Val(Mid(Kerg.Iproslipsi(0), 1, 4))), "##0")
                        ' A value too wide for its column is printed as stars instead.
                        If Len(Data) > 5 Then Data = New String("*", 5)
                        Data = New String(" ", 5 - Len(Data)) & Data
                        DataKin = DataKin & Data & " "   'Years
                        If CheckSel = 1 Then
                            Data = Format((HmExonas + Khem2020) / 1000, "##0.00")
                        Else
                            ' Leave variant: entitled = whole days of HmExonas + previous
                            ' remainder, and taken = HmExonas - Khmeres. E.g. HmExonas 22000,
                            ' HmerExonas 3000, Khmeres 5000 gives entitled 25 and taken 17.
                            Data = Format(RoundNum((HmExonas + HmerExonas) / 1000, 0), "#####0")
                        End If
                        If Len(Data) > 6 Then Data = New String("*", 6)
                        Data = New String(" ", 6 - Len(Data)) & Data
                        DataKin = DataKin & Data & " "   'Believed Days
                        If CheckSel = 1 Then
                            Data = Format((HmExonas - Kerg.Khmeres) / 1000, "##0.00")
                        Else
                            Data = Format(RoundNum((HmExonas - Kerg.Khmeres) / 1000, 0), "#####0")
                        End If
                        If Len(Data) > 6 Then Data = New String("*", 6)
                        Data = New String(" ", 6 - Len(Data)) & Data
                        DataKin = DataKin & Data & " "   'Taken days
                        If CheckSel = 1 Then
                            Data = Format(Khem2020 / 1000, "####0.00")
                            If Len(Data) > 8 Then Data = New String("*", 8)
                            Data = New String(" ", 8 - Len(Data)) & Data
                            DataKin = DataKin & Data & " "   'Days
                            Data = Format((Kerg.Khmeres + Khem2020) / 1000, "####0.00")
                        Else
                            Data = Format(HmerExonas / 1000, "#######0")
                            If Len(Data) > 8 Then Data = New String("*", 8)
                            Data = New String(" ", 8 - Len(Data)) & Data
                            DataKin = DataKin & Data & " "   'Days
                            ' Remaining = entitled minus taken, each rounded to whole days first.
                            ' With the numbers above, 25 - 17 = 8.
                            Data = Format(RoundNum((HmExonas + HmerExonas) / 1000, 0) - RoundNum((HmExonas - Kerg.Khmeres) / 1000, 0), "#######0")
                        End If
                        If Len(Data) > 8 Then Data = New String("*", 8)
                        Data = New String(" ", 8 - Len(Data)) & Data
                        DataKin = DataKin & Data & " "   'Undone days
                        ' Compensation is worked out only for leave and only when the remaining
                        ' days round to nonzero. A separate December record Klin with Kapod 4 is
                        ' loaded and priced on those days.
                        If RoundNum((Kerg.Khmeres + HmerExonas) / 1000, 0) <> 0 And CheckSel = 0 Then
                            Klin.Ccode = Kerg.Ccode : Klin.Ecode = Kerg.Ecode
                            Klin.Ketos = Kerg.Ketos : Klin.Kmonth = 12 'Month
                            Klin.Kapod = 4 'Δεδουλευμενα
                            Call LoadKinErg(Klin, RstLoc, True, False, True, True, False)
                            Klin.Khmeres = Kerg.Khmeres + HmerExonas
                            Klin.Khour = Kerg.Khour
                            ' When Ipenth is set, the days are scaled by 1.2 before pricing, e.g.
                            ' 5000 becomes 6000, giving Kdays 6.
                            If Klin.Ipenth Then
                                Klin.Khmeres *= 1.2
                            End If
                            Klin.Kdays = CShort(Klin.Khmeres / 1000)
                            Call CalcMis(Klin, 1, False, True, False)   'Calculate monies
                            CalcKinSums(Klin)   'Reform sums
                            ' Sapod is divided by 100 before it is formatted as an amount with two
                            ' decimals.
                            Data = Format(Klin.Sapod / 100, "###,##0.00")
                            If Len(Data) > 10 Then Data = New String("*", 10)
                            Data = New String(" ", 10 - Len(Data)) & Data
                            DataKin = DataKin & Data   'Compensation
                        Else
                            ' The allowance layout has no compensation column, so nothing is
                            ' padded here.
                            If CheckSel = 0 Then
                                DataKin = DataKin & New String(" ", 10) 'No compensation
                            End If
                        End If
                        DataKin = DataKin & " " & Microsoft.VisualBasic.Left(Kerg.KypoLekt, 15) & New String(" ", 15 - Len(Microsoft.VisualBasic.Left(Kerg.KypoLekt, 15)))  'Branch
                        ' The second argument is a key built from Fields(0) and Fields(1), padded
                        ' to fixed widths.
                        Prt.PutLine(DataKin & "2    ", RstLoc.Fields(0).Value & New String(" ", 47 - Len(RstLoc.Fields(0).Value)) & RstLoc.Fields(0).Value & New String(" ", 10 - Len(RstLoc.Fields(0).Value)) & RstLoc.Fields(1).Value & New String(" ", 10 - Len(RstLoc.Fields(1).Value)))   'Print
                    End If
                End If
                RstLoc.MoveNext()
            Loop
            ' Titles and page width are set only after every row is written. The leave layout is
            ' 130 columns, and the allowance layout 119 with no compensation column.
            If Titles Then
                Prt.FixTitles("Υπόλοιπα " & IIf(CheckSel = 1, "Επιδόματος Αδειας", "Αδείας") & " Ετους " & Me.Etos.Text & "/" & Me.Mon.Text, 0, False)
                If CheckSel = 0 Then
                    Prt.FixTitles("Εταιρεία                                 |              Ημ/νία    Ετη   Α δ ε ι α                     Αποζημίωση                 |", 1, True)
                    Prt.FixTitles("Επώνυμο                        |Ονομα     |Πατρώνυμο |Προσληψης |Υπηρ.|Δικ/νη|Λειφθ.|Υπόλ Πρ.|Υπόλ Ετ.|    Αδείας|Υποκατάστημα   |", 2, True)
                    Prt.Initprint(130, 3, 0, 0, True, True, False, "", "Example Company", "")
                Else
                    Prt.FixTitles("Εταιρεία                                 |              Ημ/νία    Ετη   Επίδ.Αδειας                                   |", 1, True)
                    Prt.FixTitles("Επώνυμο                        |Ονομα     |Πατρώνυμο |Προσληψης |Υπηρ.|Δικ/νο|Λειφθ.|Υπόλ Πρ.|Υπόλ Ετ.|Υποκατάστημα   |", 2, True)
                    Prt.Initprint(119, 3, 0, 0, True, True, False, "", "Example Company", "")
                End If
                Prt.PictPages()
            End If
        End If
        If Not Titles Then ErrMess(18, "", "", 0)   'No data
        RstLoc.Close()   'Unload recordset
        RstLoc = Nothing

        On Error GoTo 0
        Exit Sub
ErrHand:
        MsgBox(Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
        Resume Next
    End Sub

    ''' <summary>
    ''' The employee range is enabled only when both company limits are equal and not blank, which
    ''' means a single company. Otherwise the employee fields are cleared and the pattern reset to
    ''' all stars, so no leftover employee limits reach PrtData.
    ''' </summary>
    Private Sub FixAll()
        Me.Ecode(0).Enabled = Me.Ccode(0).Text = Me.Ccode(1).Text And Trim(Me.Ccode(0).Text) <> ""
        Me.Ecode(1).Enabled = Me.Ecode(0).Enabled
        Me.Ecode(2).Enabled = Me.Ecode(0).Enabled
        Me.Find(2).Enabled = Me.Ecode(0).Enabled
        Me.Find(3).Enabled = Me.Ecode(0).Enabled
        If Me.Ccode(0).Text <> Me.Ccode(1).Text Then   'No employee selection
            Me.Ecode(0).Text = "" : Me.Ecode(1).Text = "" : Me.Ecode(2).Text = New String("*", Me.Ecode(2).MaxLength)
            Me.Eepon(0).Text = "" : Me.Eepon(1).Text = ""
        End If
    End Sub
End Class
