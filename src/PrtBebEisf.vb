' Collects a Ccode value checked against Company, Ycode and Ecode ranges checked against Ypo and
' Ergaz, each with a wildcard mask, plus a year and a month range, and passes them to
' LbEktyp.PrtBebEisf. Each code field is looked up on Leave, and FixAll then enables or clears the
' dependent fields depending on whether Ccode is filled. F3 or a Find button opens a search form.
' When this form is activated again and Keypr still holds F3, the Activated handler copies the
' result from Gcode into the focused field. Every query reuses the single RstRslt recordset and
' closes it before the next one opens.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Public Class PrtBebEisf
    ' ΕΚΤΥΠΩΣΗ ΒΕΒΑΙΩΣΗΣ ΕΙΣΦΟΡΩΝ
    Dim Sql As String
    ''' <summary>
    ''' One recordset shared by every handler, so each Open must be matched by a Close before
    ''' another handler opens it; FormClosing sets it to Nothing, which the Leave handlers test.
    ''' </summary>
    Dim RstRslt As New ADODB.Recordset
    ''' <summary>
    ''' Keypr keeps the last key handled by KeyDown so Activated can tell whether it is coming back
    ''' from a search form (F3) or should refocus Ccode (0); FldCnt is filled by CountCtrls and
    ''' passed to the Lbmodule navigation calls.
    ''' </summary>
    Dim Keypr, FldCnt As Short

    ''' <summary>
    ''' Doubles every single quote so the value can sit inside a quoted SQL literal, e.g. O'Neil
    ''' becomes O''Neil.
    ''' </summary>
    Private Function SqlTxt(ByVal Txt As String) As String
        Return Replace(Txt, "'", "''")
    End Function
    ''' <summary>
    ''' Builds a pipe-delimited list of employees for the current Ccode, one "Eepon Eonoma|" entry
    ''' per row, e.g. "A B|C D|", and shows it in Lbscroll centred on the main window. It uses the
    ''' same EypalOrom filter and Eepon ordering as the employee query in PrtData.
    ''' </summary>
    Private Sub Epilbut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Epilbut.Click
        Dim Hei, Wid As Short
        Dim Ab As String
        Ab = ""
        Sql = "Select Eepon,Eonoma From Ergaz Where (Ergaz.EypalOrom<=2 Or Ergaz.EypalOrom=6) And Ccode="
        Sql = Sql & "'" & SqlTxt(Trim(Ccode.Text)) & "' Order By Ergaz.Eepon"
        RstRslt.Open(Sql, MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
        If RstRslt.RecordCount > 0 Then
            RstRslt.MoveFirst()
            Do Until RstRslt.EOF
                Ab = Ab & Trim(RstRslt.Fields(0).Value) & " " & Trim(RstRslt.Fields(1).Value) & "|"
                RstRslt.MoveNext()
            Loop
        End If
        RstRslt.Close()
        ' With no matching employees the list form is not shown at all, but Keypr is still set to
        ' F4 so Activated neither applies a search pick nor refocuses Ccode.
        If Ab = "" Then
            Keypr = System.Windows.Forms.Keys.F4
            Exit Sub
        End If
        Lbscroll.MdiParent = Main
        Lbscroll.Show()
        ' Centres the list form, e.g. a client width of 1000 and a form width of 400 give 300.
        Wid = (MainClWid - Lbscroll.Width) / 2
        Hei = (MainClHei - Lbscroll.Height) / 2
        Lbscroll.InitScroll(Wid, Hei, "Επιλογή Εργαζομένων", Ab, True)
        Keypr = System.Windows.Forms.Keys.F4
    End Sub
    Private Sub Ycode_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ycode.Enter
        ' Only the mask box (index 2) selects all of its text on entry; the range boxes 0 and 1
        ' keep the caret where it falls.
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
    ''' An unknown company clears both Ccode and Cepon, and FixAll then disables and resets the
    ''' range fields. A blank Ccode returns without calling FixAll.
    ''' </summary>
    Private Sub Ccode_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ccode.Leave
        ' Leave can still fire after FormClosing has released the recordset, so the handler stops
        ' there.
        If IsNothing(RstRslt) Then Exit Sub
        If Trim(Ccode.Text) = "" Then
            Cepon.Text = ""
        Else
            RstRslt.Open("Select Cepon From Company Where Ccode='" & SqlTxt(Trim(Ccode.Text)) & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
            If RstRslt.RecordCount > 0 Then
                Cepon.Text = RstRslt.Fields(0).Value
            Else
                Ccode.Text = ""
                Cepon.Text = ""
            End If
            RstRslt.Close()
            FixAll()
        End If
    End Sub
    Private Sub Ycode_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ycode.Leave
        If IsNothing(RstRslt) Then Exit Sub
        Dim Index As Short = Ycode.GetIndex(eventSender)
        Select Case Index
            ' A range bound is looked up within the current company; an unknown code is blanked,
            ' so only existing codes or blanks reach PrtData. A blank entry clears the address and
            ' returns before FixAll.
            Case 0, 1
                If Trim(Ycode(Index).Text) = "" Then
                    Yaddr(Index).Text = ""
                    Exit Sub
                End If
                RstRslt.Open("Select Yaddr From Ypo Where Ccode='" & SqlTxt(Trim(Ccode.Text)) & "' And Ycode='" & SqlTxt(Trim(Ycode(Index).Text)) & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
                If RstRslt.RecordCount > 0 Then
                    Yaddr(Index).Text = RstRslt.Fields(0).Value
                Else
                    Ycode(Index).Text = ""
                    Yaddr(Index).Text = ""
                End If
                RstRslt.Close()
            Case 2
                Ycode(2).Text = Trim(Ycode(2).Text)
                ' Pads the mask to 4 characters with "*". For example, "12" becomes "12**".
                ' The trim on the line above makes Len count only real characters.
                Ycode(2).Text = Trim(Ycode(2).Text) & New String("*", 4 - Len(Ycode(2).Text))
        End Select
        FixAll()
    End Sub
    Private Sub Ecode_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ecode.Leave
        If IsNothing(RstRslt) Then Exit Sub
        Dim Index As Short = Ecode.GetIndex(eventSender)
        Select Case Index
            Case 0, 1
                If Trim(Ecode(Index).Text) = "" Then
                    Eepon(Index).Text = ""
                    Exit Sub
                End If
                ' Fills the display box with "Eepon Eonoma" for the code. An unknown code is
                ' cleared together with its display text.
                RstRslt.Open("Select Eepon,Eonoma From Ergaz Where Ccode='" & SqlTxt(Trim(Ccode.Text)) & "' And Ecode='" & SqlTxt(Trim(Ecode(Index).Text)) & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
                If RstRslt.RecordCount > 0 Then
                    Eepon(Index).Text = Trim(RstRslt.Fields(0).Value) & " " & Trim(RstRslt.Fields(1).Value)
                Else
                    Ecode(Index).Text = ""
                    Eepon(Index).Text = ""
                End If
                RstRslt.Close()
            Case 2
                Ecode(2).Text = Trim(Ecode(2).Text)
                ' Pads the employee mask to 10 characters with "*", e.g. "A1" becomes
                ' "A1********", matching the all-star test in PrtData.
                Ecode(2).Text = Trim(Ecode(2).Text) & New String("*", 10 - Len(Ecode(2).Text))
        End Select
        FixAll()
    End Sub
    Private Sub PrtBebEisf_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' CompSel is set back to True on close, reversing the False set in Load.
        CompSel = True
        RstRslt = Nothing
    End Sub
    Private Sub Exodos()
        Me.Close()
    End Sub
    
    Private Sub Find_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Find.Click
        ' The fifth character of the clicked button's name is taken as its index: 0 targets Ccode,
        ' 1 and 2 target Ycode(0) and Ycode(1), and 3 or more targets Ecode(Ind - 3). The focus is
        ' moved first because the simulated F3 picks its search form from ActiveControl.
        Dim Ind As Short = Mid(eventSender.name, 5, 1)
        If Ind = 0 Then
            Ccode.Focus()
            PrtBebEisf_KeyDown(Me, New System.Windows.Forms.KeyEventArgs(Keys.F3))
        End If
        If Ind = 1 Or Ind = 2 Then
            Ycode(Ind - 1).Focus()
            PrtBebEisf_KeyDown(Me, New System.Windows.Forms.KeyEventArgs(Keys.F3))
        End If
        If Ind >= 3 Then
            Ecode(Ind - 3).Focus()
            PrtBebEisf_KeyDown(Me, New System.Windows.Forms.KeyEventArgs(Keys.F3))
        End If
    End Sub
    Private Sub PrtBebEisf_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
        ' Nothing is done while minimized, so restoring the window later still finds Keypr intact.
        If Me.WindowState = System.Windows.Forms.FormWindowState.Minimized Then Exit Sub
        Dim Ind As Short
        ' Keypr is F3 only when the last KeyDown was F3, meaning a search form was just opened
        ' from the focused field; its result is read from Gcode.
        If Keypr = System.Windows.Forms.Keys.F3 Then
            Select Case VB.Left(Me.ActiveControl.Name, 5)
                Case "Ccode"
                    ' A blank Gcode(0) means no company was picked; focus still moves on to
                    ' Ycode(0).
                    If Trim(Gcode(0)) <> "" Then
                        Ccode.Text = Trim(Gcode(0))
                        Ccode_Leave(Ccode, New System.EventArgs())
                    End If
                    Ycode(0).Focus()
                Case "Ycode"
                    ' The pick is taken only when its first 10 characters match the current Ccode,
                    ' and characters 11 to 14 hold the Ycode. For example, "C1" padded to 10 and
                    ' followed by "Y01 " yields "Y01". Focus then moves on to the next box in the
                    ' range.
                    If Trim(VB.Left(Gcode(5), 10)) = Trim(Ccode.Text) Then
                        Ind = Ycode.GetIndex(Me.ActiveControl)
                        Ycode(Ind).Text = Trim(Mid(Gcode(5), 11, 4))
                        Ycode_Leave(Ycode(Ind), New System.EventArgs())
                        If Ind = 0 Then
                            Ycode(1).Focus()
                        Else
                            Ycode(2).Focus()
                        End If
                    End If
                Case "Ecode"
                    Ind = Ecode.GetIndex(Me.ActiveControl)
                    ' Same layout as the Ycode pick, but the employee code takes 10 characters, 11
                    ' to 20.
                    If Trim(VB.Left(Gcode(11), 10)) = Trim(Ccode.Text) Then
                        Ecode(Ind).Text = Trim(Mid(Gcode(11), 11, 10))
                        Ecode_Leave(Ecode(Ind), New System.EventArgs())
                        If Ind = 0 Then
                            Ecode(1).Focus()
                        Else
                            Ecode(2).Focus()
                        End If
                    End If
            End Select
            Keypr = -1 ' The pick is taken once, not again at a later activation.
        End If
        ' Keypr is 0 after Load, after Return, Up, Down or F10, and after PrtData, so in those
        ' cases activation sends focus back to Ccode.
        If Keypr = 0 Then Ccode.Focus()
    End Sub
    Private Sub ForAll_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' A click on any control other than a Find item or a button reactivates the form.
        If VB.Left(sender.Name, 4) <> "Find" And Not TypeOf sender Is System.Windows.Forms.Button Then Me.Activate()
    End Sub
    Private Sub Frm_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Click
        Me.Activate()
    End Sub
    Private Sub PrtBebEisf_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Load
        Dim Ctr As Control
        Dim Actls As New List(Of Control)
        ' Walks the controls in tab order so every one gets the ForAll_Click handler. The first
        ' GetNextControl result is added before the Nothing check.
        Ctr = GetNextControl(Me, True)
        Actls.Add(Ctr)
        Do Until Ctr Is Nothing
            Ctr = GetNextControl(Ctr, True)
            If Not Ctr Is Nothing Then
                Actls.Add(Ctr)
            End If
        Loop
        'Add handlers to all Actls.
        For Each Nctl As Control In Actls
            AddHandler Nctl.Click, AddressOf ForAll_Click
        Next
        'Φόρμα στην αρχή
        Me.Top = VB6.TwipsToPixelsY(150)
        Me.Left = VB6.TwipsToPixelsX(160)
        Keypr = 0
        CompSel = False
        ScrStr = ""
        ' Shared setup helpers run before the fields are filled. Tools item 1 is hidden right
        ' after, while Tools_ButtonClick still maps index 1 to PopSelected 2.
        LoadPrtImages(Me, 0, ImgLst, Tools)
        FixColors(Me)
        CountCtrls(Me, FldCnt)
        Tools.Items(1).Visible = False
        ' Masks start as all stars sized by MaxLength; PrtData treats an all-star mask as no
        ' filter.
        Ycode(2).Text = New String("*", Ycode(2).MaxLength)
        Ecode(2).Text = New String("*", Ecode(2).MaxLength)
        ' A preset company code is filled in and checked the same way as if the user had left the
        ' field.
        If Scomp <> "" Then
            Ccode.Text = Scomp
            Ccode_Leave(Ccode, New System.EventArgs())
        End If
        ' The year defaults to that of Sdate, and the month range defaults to the whole year, 1 to
        ' 12.
        Etos.Text = VB.Year(Sdate)
        Mon(0).Text = "1"
        Mon(1).Text = "12"
        FixAll()
    End Sub
    Private Sub PrtBebEisf_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        ' Integer-dividing KeyData by &H10000 leaves only the modifier bits, so the keys below act
        ' only when no Shift, Ctrl or Alt is held.
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        If Shift = 0 Then
            Select Case KeyCode
                Case System.Windows.Forms.Keys.Return
                    eventArgs.Handled = True
                    ' Return and Down both step forward through the FldCnt fields from the active
                    ' control's TabIndex; Up steps back. KeyCode is zeroed so Keypr becomes 0.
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
                    Exodos()
                Case System.Windows.Forms.Keys.F3
                    eventArgs.Handled = True
                    ' F3 opens the search form that matches the focused field. The Ycode and Ecode
                    ' masks (index 2) have no search form. Keypr keeps F3 so Activated applies the
                    ' result later.
                    If VB.Left(Me.ActiveControl.Name, 5) = "Ccode" Then
                        LbCompSrch.MdiParent = Main
                        LbCompSrch.Show()
                    End If
                    If VB.Left(Me.ActiveControl.Name, 5) = "Ycode" Then
                        Dim Ind As Short = Ycode.GetIndex(Me.ActiveControl)
                        If Ind <= 1 Then
                            YpoSrch.MdiParent = Main
                            YpoSrch.Show()
                        End If
                    End If
                    If VB.Left(Me.ActiveControl.Name, 5) = "Ecode" Then
                        Dim Indx As Short = Ecode.GetIndex(Me.ActiveControl)
                        If Indx <= 1 Then
                            ErgSrch.MdiParent = Main
                            ErgSrch.Show()
                        End If
                    End If
                Case System.Windows.Forms.Keys.F6
                    eventArgs.Handled = True
                    ' F6 works only while Epilbut is enabled, which FixAll allows only when a
                    ' company is set.
                    If Epilbut.Enabled Then Call Epilbut_Click(Epilbut, New System.EventArgs())
                Case System.Windows.Forms.Keys.F10
                    eventArgs.Handled = True
                    PopSelected = 1
                    PrtData()
                    KeyCode = 0
            End Select
        End If
        ' Every key pressed without a modifier, including unhandled ones, overwrites Keypr. After
        ' F6 this replaces the F4 that Epilbut_Click stored.
        Keypr = KeyCode
    End Sub
    Private Sub PrtData()
        Dim Fi As String
        Dim Ycodes(2) As String
        Dim Ecodes(2) As String
        Dim Codes(2) As String
        On Error GoTo ListErr
        ' A blank Ccode prints nothing. Both range sets are passed through FixOria, with widths 4
        ' and 10, before they are used in the query.
        If Trim(Ccode.Text) = "" Then Exit Sub
        Keypr = 0
        Ycodes(0) = Ycode(0).Text : Ycodes(1) = Ycode(1).Text : Ycodes(2) = Ycode(2).Text
        Call FixOria(Ycodes(0), Ycodes(1), Ycodes(2), 4)
        Ecodes(0) = Ecode(0).Text : Ecodes(1) = Ecode(1).Text : Ecodes(2) = Ecode(2).Text
        Call FixOria(Ecodes(0), Ecodes(1), Ecodes(2), 10)
        EntRst = ""
        ' EntPdf is True only when PopSelected is 3; F10 sets 1, and the toolbar sets 1 or 2.
        EntPdf = (PopSelected = 3)
        EntEmail = 0
        'Εύρεση Εργαζομένων
        Sql = "Select Ecode From Ergaz Where (Ergaz.EypalOrom<=2 Or Ergaz.EypalOrom=6) And Ccode="
        Sql = Sql & "'" & SqlTxt(Trim(Ccode.Text)) & "'"
        Sql = Sql & " And Ecode>=" & "'" & SqlTxt(Ecodes(0)) & "'"
        Sql = Sql & " And Ecode<=" & "'" & SqlTxt(Ecodes(1)) & "'"
        Sql = Sql & " And Eypo>=" & "'" & SqlTxt(Ycodes(0)) & "'"
        Sql = Sql & " And Eypo<=" & "'" & SqlTxt(Ycodes(1)) & "'"
        ' A mask is added as a Like filter only when it differs from the all-star default of its
        ' width.
        If Ecodes(2) <> New String("*", 10) Then Sql = Sql & " And Ecode Like '" & SqlTxt(Trim(Ecodes(2))) & "'"
        If Ycodes(2) <> New String("*", 4) Then Sql = Sql & " And Eypo Like '" & SqlTxt(Trim(Ycodes(2))) & "'"
        Sql = Sql & " Order By Ergaz.Eepon"
        ' The employee list Fi is built only when ScrStr is non-blank. Character n of ScrStr
        ' decides whether the nth row in Eepon order is included.
        If Trim(ScrStr) <> "" Then
            RstRslt.Open(Sql, MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
            If RstRslt.RecordCount > 0 Then
                RstRslt.MoveFirst()
                Dim n As Integer = 1
                Do Until RstRslt.EOF
                    If Mid(ScrStr, n, 1) = "1" Then
                        ' Each code is quoted and right-padded with spaces to 10 characters, e.g.
                        ' E12 becomes 'E12       ', followed by a comma. The trailing comma is cut
                        ' afterwards, giving a list like 'E12       ','E7        '.
                        Fi = Fi & "'" & RstRslt.Fields(0).Value & New String(" ", 10 - Len(RstRslt.Fields(0).Value)) & "',"
                    End If
                    RstRslt.MoveNext()
                    n = n + 1
                Loop
            End If
            If Len(Fi) > 0 Then Fi = VB.Left(Fi, Len(Fi) - 1)
            RstRslt.Close()
        End If
        '----------------------------------------------------------------------------------------
        Call LbEktyp.PrtBebEisf(Ccode.Text, Ecodes(0), Ecodes(1), Ecodes(2), Ycodes(0), Ycodes(1), Ycodes(2), Val(Etos.Text), Val(Mon(0).Text), Val(Mon(1).Text), Fi)
        ' ScrStr is cleared after printing, so the next print does not reuse the same selection.
        ScrStr = ""
        On Error GoTo 0
        Exit Sub
ListErr:
        ' Every error except number 364 is shown in a message box, and Resume Next then continues
        ' with the statement after the failing one.
        If Err.Number <> 364 Then
            MsgBox(Err.Number & " " & Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ !!!")
        End If
        Resume Next
    End Sub
    Private Sub Tools_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button1.Click, Button2.Click, Button3.Click
        Dim Btn As ToolStripItem = CType(eventSender, ToolStripItem)
        ' The button's position in its toolstrip chooses the action: items 0 and 1 print with
        ' PopSelected 1 or 2, and item 2 closes the form.
        Select Case Btn.Owner.Items.IndexOf(Btn)
            Case 0, 1
                PopSelected = Btn.Owner.Items.IndexOf(Btn) + 1
                PrtData()
            Case 2
                Exodos()
        End Select
    End Sub
    Private Sub FixAll()
        ' Every range box, Find buttons 1 to 4 and Epilbut follow a single rule: enabled only
        ' while Ccode is non-blank.
        Ycode(0).Enabled = Trim(Ccode.Text) <> ""
        Ycode(1).Enabled = Ycode(0).Enabled
        Ycode(2).Enabled = Ycode(0).Enabled
        Ecode(0).Enabled = Ycode(0).Enabled
        Ecode(1).Enabled = Ycode(0).Enabled
        Ecode(2).Enabled = Ycode(0).Enabled
        Find(1).Enabled = Ycode(0).Enabled
        Find(2).Enabled = Ycode(0).Enabled
        Find(3).Enabled = Ycode(0).Enabled
        Find(4).Enabled = Ycode(0).Enabled
        ' The ranges are reset, with masks back to all stars, when there is no company or when
        ' ScrStr holds a selection.
        If Trim(Ccode.Text) = "" Or ScrStr <> "" Then
            Ycode(0).Text = ""
            Ycode(1).Text = ""
            Ycode(2).Text = New String("*", Ycode(2).MaxLength)
            Yaddr(0).Text = ""
            Yaddr(1).Text = ""
            Ecode(0).Text = ""
            Ecode(1).Text = ""
            Ecode(2).Text = New String("*", Ecode(2).MaxLength)
            Eepon(0).Text = ""
            Eepon(1).Text = ""
        End If
        Epilbut.Enabled = Ycode(0).Enabled
    End Sub
    Private Sub Etos_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Etos.Enter
        Etos.SelectionStart = 0
        Etos.SelectionLength = Etos.MaxLength
    End Sub
    Private Sub Etos_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Etos.Leave
        Call FixNumTxt(Etos, False, False)
        ' A year shorter than 4 characters after FixNumTxt, e.g. "24", is replaced by the year of
        ' Sdate.
        If Len(Trim(Etos.Text)) < 4 Then Etos.Text = VB.Year(Sdate)
    End Sub
    Private Sub Mon_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Mon.Enter
        Dim Index As Short = Mon.GetIndex(eventSender)
        Mon(Index).SelectionStart = 0
        Mon(Index).SelectionLength = Mon(Index).MaxLength
    End Sub
    Private Sub Mon_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Mon.Leave
        Dim Index As Short = Mon.GetIndex(eventSender)
        Call FixNumTxt(Mon(Index), False, False)
        ' Val gives 0 for blank text, so a blank month, 0, or anything above 12 is replaced by the
        ' month of Sdate.
        If Val(Mon(Index).Text) = 0 Or Val(Mon(Index).Text) > 12 Then Mon(Index).Text = VB.Month(Sdate)
    End Sub
End Class
