' Sets up and drives a print form built on a row of the Report table, whose key comes from
' Gcode(23). Load builds the column titles and widths from that row and decides whether the year
' and month boxes apply. Ccode, Ycode and Ecode each have a from box (index 0), a to box (index 1)
' and a wildcard pattern box (index 2). Leaving a from or to box looks the code up through MisCon,
' and FixAll then opens the Ycode and Ecode ranges only for a single Ccode. F3 or Find opens a
' search form, and the next Activated copies the pick from Gcode back in. F10 or the toolbar calls
' PrtData.
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility
Imports EO.WebBrowser
Imports ADODB
Partial Class PrtReport
    Inherits System.Windows.Forms.Form

    Public WithEvents OikEpil As System.Windows.Forms.CheckBox

    Private Sub Ccode_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ccode.Enter
        ' Only the pattern box (index 2) gets its text selected on entry; the from and to boxes
        ' keep the caret where it lands.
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

    Private Sub Etos_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Etos.Leave
        ' A year shorter than four characters after FixNumTxt falls back to the year of Sdate, so
        ' "24" becomes Year(Sdate) rather than a two-digit year.
        FixNumTxt(Etos, 0, False)
        If Len(Trim(Etos.Text)) < 4 Then Etos.Text = Year(Sdate)
    End Sub


    Private Sub PrtReport_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' RepRslt was opened in Load and stays open for the form's whole life, so it is released
        ' here.
        RepRslt.Close()
        RepRslt = Nothing
        ' CompSel is False from Load onward and goes back to True only when this form closes.
        CompSel = True
    End Sub


    Private Sub Mon_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Mon.Enter
        Dim Index As Short = Mon.GetIndex(eventSender)

        Mon(Index).SelectionStart = 0
        Mon(Index).SelectionLength = Mon(Index).MaxLength
    End Sub

    Private Sub Mon_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Mon.Leave
        Dim Index As Short = Mon.GetIndex(eventSender)

        FixNumTxt(Mon(Index), 0, False)
        ' Any month outside 1 to 12, including an empty box (Val gives 0), is replaced by the
        ' month of Sdate.
        If Val(Mon(Index).Text) = 0 Or Val(Mon(Index).Text) > 12 Then Mon(Index).Text = Month(Sdate)
    End Sub

    Private Sub Synola_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Synola.CheckStateChanged
        ' Checking Synola clears PerKk and PerYpo. Unchecking it leaves them as they are.
        If Synola.CheckState = System.Windows.Forms.CheckState.Checked Then
            PerKk.CheckState = System.Windows.Forms.CheckState.Unchecked
            PerYpo.CheckState = System.Windows.Forms.CheckState.Unchecked
        End If
    End Sub

    Private Sub Ycode_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ycode.Enter
        Dim Index As Short = Ycode.GetIndex(eventSender)

        If Index = 2 Then
            Ycode(2).SelectionStart = 0
            Ycode(2).SelectionLength = Ycode(2).MaxLength
        End If
    End Sub


    Private Sub Ecode_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ecode.Enter
        Dim Index As Short = Ecode.GetIndex(eventSender)

        If Index = 2 Then
            Ecode(2).SelectionStart = 0
            Ecode(2).SelectionLength = Ecode(2).MaxLength
        End If
    End Sub

    Private Sub Ccode_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ccode.Leave
        Dim Index As Short = Ccode.GetIndex(eventSender)
        Dim MisTbl As New ADODB.Recordset

        Select Case Index
            Case 0, 1
                ' An empty code clears the name; FixAll below still runs.
                If Trim(Ccode(Index).Text) = "" Then Cepon(Index).Text = "" : Exit Select
                ' Quotes in the typed code are doubled before it goes into the SQL text, so O'X is
                ' sent as 'O''X'.
                MisTbl.Open("Select Cepon From Company Where Ccode='" & Replace(Trim(Ccode(Index).Text), "'", "''") & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
                ' A code with no Company row is wiped along with its name, so only codes that
                ' exist stay in the box.
                If MisTbl.RecordCount > 0 Then Cepon(Index).Text = MisTbl.Fields(0).Value Else Ccode(Index).Text = "" : Cepon(Index).Text = ""
                MisTbl.Close()

            Case 2
                Ccode(2).Text = Trim(Ccode(2).Text)
                ' The pattern is padded with "*" up to ten characters, so "AB" becomes
                ' "AB********".
                Ccode(2).Text = Ccode(2).Text & StrDup(10 - Len(Ccode(2).Text), "*")

        End Select
        FixAll()
        MisTbl = Nothing
    End Sub

    Private Sub Ycode_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ycode.Leave
        Dim Index As Short = Ycode.GetIndex(eventSender)
        Dim MisTbl As New ADODB.Recordset

        Select Case Index
            Case 0, 1
                ' The address lookup also needs the Ccode of the same index, because a Ypo row is
                ' keyed by Ccode and Ycode together. An empty code returns at once without running
                ' FixAll.
                If Trim(Ycode(Index).Text) = "" Then Yaddr(Index).Text = "" : Exit Sub
                MisTbl.Open("Select Yaddr From Ypo Where Ccode='" & Replace(Trim(Ccode(Index).Text), "'", "''") & "' And Ycode='" & Replace(Trim(Ycode(Index).Text), "'", "''") & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
                If MisTbl.RecordCount > 0 Then Yaddr(Index).Text = MisTbl.Fields(0).Value Else Ycode(Index).Text = "" : Yaddr(Index).Text = ""
                MisTbl.Close()

            Case 2
                Ycode(2).Text = Trim(Ycode(2).Text)
                ' Ycode patterns are four characters long, so "7" becomes "7***".
                Ycode(2).Text = Ycode(2).Text & StrDup(4 - Len(Ycode(2).Text), "*")

        End Select
        FixAll()
        MisTbl = Nothing
    End Sub

    Private Sub Ecode_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ecode.Leave
        Dim Index As Short = Ecode.GetIndex(eventSender)
        Dim MisTbl As New ADODB.Recordset

        Select Case Index
            Case 0, 1
                If Trim(Ecode(Index).Text) = "" Then Eepon(Index).Text = "" : Exit Sub
                MisTbl.Open("Select Eepon,Eonoma From Ergaz Where Ccode='" & Replace(Trim(Ccode(Index).Text), "'", "''") & "' And Ecode='" & Replace(Trim(Ecode(Index).Text), "'", "''") & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
                ' The shown name joins the two looked-up columns with one space, after trimming
                ' each.
                If MisTbl.RecordCount > 0 Then Eepon(Index).Text = Trim(MisTbl.Fields(0).Value) & " " & Trim(MisTbl.Fields(1).Value) Else Ecode(Index).Text = "" : Eepon(Index).Text = ""
                MisTbl.Close()

            Case 2
                Ecode(2).Text = Trim(Ecode(2).Text)
                Ecode(2).Text = Ecode(2).Text & StrDup(10 - Len(Ecode(2).Text), "*")

        End Select
        FixAll()
        MisTbl = Nothing
    End Sub

    Private Sub Exodos()
        Me.Close()
    End Sub

    Private Sub Find_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Find.Click
        ' The Find index is the fifth character of the control's name, so "Find3" gives 3. Pairs
        ' 0–1, 2–3 and 4–5 map to the Ccode, Ycode and Ecode from and to boxes.
        Dim Index As Short = CShort(VB.Mid(eventSender.name, 5, 1))

        If Index <= 1 Then
            Ccode(Index).Focus()
            ' Focus is moved first because the F3 branch of KeyDown chooses the search form by the
            ' name of the active control.
            PrtReport_KeyDown(Me, New System.Windows.Forms.KeyEventArgs(System.Windows.Forms.Keys.F3))
        End If
        If Index = 2 Or Index = 3 Then
            Ycode(Index - 2).Focus()
            PrtReport_KeyDown(Me, New System.Windows.Forms.KeyEventArgs(System.Windows.Forms.Keys.F3))
        End If
        If Index >= 4 Then
            Ecode(Index - 4).Focus()
            PrtReport_KeyDown(Me, New System.Windows.Forms.KeyEventArgs(System.Windows.Forms.Keys.F3))
        End If
    End Sub

    Private Sub PrtReport_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
        Dim Index As Short

        ' Nothing is taken from a search while the form is minimized.
        If Me.WindowState = FormWindowState.Minimized Then Exit Sub

        If KeyPr = System.Windows.Forms.Keys.F3 Then
            ' KeyPr still holds F3 when the form is activated again after a search form was opened
            ' from here, so the result is read from Gcode.
            Select Case VB.Left(Me.ActiveControl.Name, 5)
                Case "Ccode"
                    Index = Ccode.GetIndex(Me.ActiveControl)
                    If Trim(Gcode(0)) <> "" Then
                        Ccode(Ccode.GetIndex(Me.ActiveControl)).Text = Trim(Gcode(0))
                        Ccode_Leave(Ccode(Ccode.GetIndex(Me.ActiveControl)), New System.EventArgs())
                    End If
                    ' After a pick, focus moves on: from box to to box, to box to pattern box.
                    If Index = 0 Then Ccode(1).Focus() Else Ccode(2).Focus()

                Case "Ycode"
                    Index = Ycode.GetIndex(Me.ActiveControl)
                    ' Gcode(5) holds the Ccode in its first ten characters and the Ycode in
                    ' characters 11 to 14. The pick is used only when its Ccode matches the from
                    ' Ccode.
                    If Trim(VB.Left(Gcode(5), 10)) = Trim(Ccode(0).Text) Then
                        Ycode(Index).Text = Trim(Mid(Gcode(5), 11, 4))
                        Ycode_Leave(Ycode(Index), New System.EventArgs())
                        If Index = 0 Then Ycode(1).Focus() Else Ycode(2).Focus()
                    End If

                Case "Ecode"
                    Index = Ecode.GetIndex(Me.ActiveControl)
                    If Trim(VB.Left(Gcode(11), 10)) = Trim(Ccode(0).Text) Then
                        ' Gcode(11) has the same layout, but characters 11 to 20 hold the Ecode.
                        Ecode(Index).Text = Trim(Mid(Gcode(11), 11, 10))
                        Ecode_Leave(Ecode(Index), New System.EventArgs())
                        If Index = 0 Then Ecode(1).Focus() Else Ecode(2).Focus()
                    End If
            End Select
            KeyPr = -1 ' The pick is taken once, not again at a later activation.
        End If
        ' KeyPr is 0 after Load and after Enter, arrow or F10 keys, so those activations put focus
        ' back on the first Ccode box.
        If KeyPr = 0 Then Ccode(0).Focus()
    End Sub

    Private Sub OikEpil_Click(ByVal sender As Object, ByVal e As EventArgs) Handles OikEpil.CheckedChanged
        If OikEpil.CheckState = CheckState.Unchecked Then
            ' The caption switches between two fixed texts according to the check state.
            OikEpil.Text = "Λοιποί Εργαζόμενοι"
        Else
            OikEpil.Text = "Οικοδόμοι"
        End If
    End Sub

    Private Sub ForAll_Click(ByVal sender As Object, ByVal e As EventArgs)
        ' Clicks on Find controls and on buttons are left to their own handlers. Any other click
        ' activates the form.
        If VB.Left(sender.Name, 4) <> "Find" And Not TypeOf sender Is Button Then Activate()
    End Sub

    Private Sub Frm_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Click
        Activate()
    End Sub


    Private Sub PrtReport_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' Every control in tab order is collected through GetNextControl, so nested controls also
        ' get the ForAll_Click handler.
        Dim ctrlList As New List(Of Control)()
        Dim nextCtrl As Control = Me.GetNextControl(Me, True)

        ctrlList.Add(nextCtrl)
        While nextCtrl IsNot Nothing
            nextCtrl = Me.GetNextControl(nextCtrl, True)
            If nextCtrl IsNot Nothing Then
                ctrlList.Add(nextCtrl)
            End If
        End While

        For Each Ctrl As Control In ctrlList
            AddHandler Ctrl.Click, AddressOf Me.ForAll_Click
        Next

        Me.Top = VB6.TwipsToPixelsY(150)
        Me.Left = VB6.TwipsToPixelsX(160)
        KeyPr = 0
        CompSel = False
        ScrStr = ""
        ' Toolbar item 1 is hidden, so only item 0 can start a print with PopSelected = 1.
        Tools.Items(1).Visible = False
        LoadPrtImages(Me, 0, ImgLst, Tools)
        FixColors(Me)
        CountCtrls(Me, FldCnt)

        Etos.Text = Year(Sdate)
        ChngPg.CheckState = CheckState.Checked

        Mon(0).Text = "1"
        Mon(1).Text = "12"

        ' Each pattern box starts full of "*" up to its MaxLength.
        Ccode(2).Text = StrDup(Ccode(2).MaxLength, "*")
        Ycode(2).Text = StrDup(Ycode(2).MaxLength, "*")
        Ecode(2).Text = StrDup(Ecode(2).MaxLength, "*")

        If Scomp <> "" Then
            ' When Scomp is set, both ends of the Ccode range become that one code, and FixAll
            ' then enables the Ycode and Ecode ranges.
            Ccode(0).Text = Scomp : Ccode_Leave(Ccode(0), New System.EventArgs())
            Ccode(1).Text = Scomp : Ccode_Leave(Ccode(1), New System.EventArgs())
        End If
        FixAll()

        RepRslt.Open("Select * From Report Where Rcode='" & Replace(Gcode(23), "'", "''") & "'", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
        ' A Report key with no row shows error 8 and closes the form. FormClosing still closes
        ' RepRslt.
        If RepRslt.RecordCount <= 0 Then ErrMess(8, "", "", 0) : Me.Close() : Exit Sub
        Me.Text &= " (" & Trim(RepRslt.Fields(1).Value) & ")"

        KinData = False
        Prtlen = 0
        ' Field 4 holds up to twenty 4-character field codes back to back. For I = 2 the code is
        ' characters 9 to 12.
        For I = 0 To 19
            FldTit(I) = ""
            FldLen(I) = 0
            For J = 0 To 150
                If Rcods(J) = Mid(RepRslt.Fields(4).Value, I * 4 + 1, 4) Then
                    ' The title is the text after the first "_" in Rpers(J), so "AB_Title" yields
                    ' "Title". With no "_", InStr gives 0 and the whole string is kept.
                    FldTit(I) = Trim(VB.Right(Rpers(J), Len(Rpers(J)) - InStr(1, Rpers(J), "_")))
                    ' The column is as wide as the longer of title and data length. A 4-character
                    ' title with Rlens 10 gives 10, and Prtlen then grows by 11 to allow one
                    ' separating space.
                    FldLen(I) = IIf(Len(FldTit(I)) > Rlens(J), Len(FldTit(I)), Rlens(J))
                    Prtlen += FldLen(I) + 1
                    Exit For
                End If
            Next J
            ' If any selected code falls in this listed set, KinData is set, and only then are the
            ' year, month and period fields enabled below.
            If (Mid(RepRslt.Fields(4).Value, I * 4 + 1, 4) >= "0086" And Mid(RepRslt.Fields(4).Value, I * 4 + 1, 4) <= "0135") Or Mid(RepRslt.Fields(4).Value, I * 4 + 1, 4) = "0138" Or Mid(RepRslt.Fields(4).Value, I * 4 + 1, 4) = "0139" Or Mid(RepRslt.Fields(4).Value, I * 4 + 1, 4) = "0145" Or Mid(RepRslt.Fields(4).Value, I * 4 + 1, 4) = "0146" Then KinData = True
        Next I

        Etos.Enabled = KinData
        Mon(0).Enabled = KinData
        Mon(1).Enabled = KinData
        For I = 0 To 8
            Pperiod(I).Enabled = KinData
        Next I
    End Sub

    Private Sub PrtReport_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        ' Modifier bits sit above the low 16 bits of KeyData, so Shift is 0 only when no Shift,
        ' Ctrl or Alt is held.
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        If Shift = 0 Then
            Select Case KeyCode

                Case System.Windows.Forms.Keys.Enter
                    eventArgs.Handled = True
                    Lbmodule.KeyDown(Me, FldCnt, Me.ActiveControl.TabIndex, True)
                    ' Handled keys reset KeyCode to 0, so KeyPr ends as 0 and the next Activated
                    ' returns focus to the first Ccode box.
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
                    ' Search forms open only from a from or to box, never from a pattern box, and
                    ' are shown as children of Main.
                    If VB.Left(Me.ActiveControl.Name, 5) = "Ccode" Then If Ccode.GetIndex(Me.ActiveControl) <= 1 Then LbCompSrch.MdiParent = Main : LbCompSrch.Show()
                    If VB.Left(Me.ActiveControl.Name, 5) = "Ycode" Then If Ycode.GetIndex(Me.ActiveControl) <= 1 Then YpoSrch.MdiParent = Main : YpoSrch.Show()
                    If VB.Left(Me.ActiveControl.Name, 5) = "Ecode" Then If Ecode.GetIndex(Me.ActiveControl) <= 1 Then ErgSrch.MdiParent = Main : ErgSrch.Show()

                Case System.Windows.Forms.Keys.F10
                    eventArgs.Handled = True
                    PrtData()
                    KeyCode = 0

            End Select
        End If
        ' F3 and Escape keep their key code in KeyPr. Activated reads F3 to take over a search
        ' result.
        KeyPr = KeyCode
    End Sub

    Private Sub Tools_ButtonClick(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles Button1.Click, Button2.Click, Button3.Click
        Dim TSItem = CType(eventSender, ToolStripItem).Owner.Items.IndexOf(eventSender)
        Select Case TSItem
            Case 0 To 1
                ' Toolbar items 0 and 1 become PopSelected 1 and 2 before PrtData runs.
                PopSelected = CType(eventSender, ToolStripItem).Owner.Items.IndexOf(eventSender) + 1
                PrtData()

            Case 2
                Exodos()

        End Select

    End Sub

    Private Sub FixAll()
        ' The Ycode and Ecode ranges, their Find buttons and PerKk are enabled only when both
        ' Ccode ends are equal and not blank.
        Ycode(0).Enabled = Ccode(0).Text = Ccode(1).Text And Trim(Ccode(0).Text) <> ""
        Ycode(1).Enabled = Ycode(0).Enabled
        Ycode(2).Enabled = Ycode(0).Enabled

        Ecode(0).Enabled = Ycode(0).Enabled
        Ecode(1).Enabled = Ycode(0).Enabled
        Ecode(2).Enabled = Ycode(0).Enabled

        Find(2).Enabled = Ycode(0).Enabled
        Find(3).Enabled = Ycode(0).Enabled
        Find(4).Enabled = Ycode(0).Enabled
        Find(5).Enabled = Ycode(0).Enabled

        PerKk.Enabled = Ycode(0).Enabled

        ' A Ccode range covering more than one code clears both narrower ranges and resets their
        ' patterns to all "*". Codes left from an earlier single Ccode therefore never reach
        ' PrtData.
        If Ccode(0).Text <> Ccode(1).Text Then
            Ycode(0).Text = "" : Ycode(1).Text = ""
            Ycode(2).Text = StrDup(Ycode(2).MaxLength, "*")
            Yaddr(0).Text = "" : Yaddr(1).Text = ""
            Ecode(0).Text = "" : Ecode(1).Text = ""
            Ecode(2).Text = StrDup(Ecode(2).MaxLength, "*")
            Eepon(0).Text = "" : Eepon(1).Text = ""
        End If
    End Sub

End Class
