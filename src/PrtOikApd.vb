' Collects company and project code ranges, a code pattern, a year, a month and several list
' choices, then hands them to LbOik.PrtOikApd. Leave handlers check each typed code against the
' Company or Project table and fill the matching name box. FixAll then enables the project fields
' only when both company codes are the same. F3 and the Find buttons open search forms, and the
' Activated handler reads the pick back from Gcode when the form regains focus. Epilbut lists
' employees in Lbscroll; the selection returns in ScrStr, which PrtData turns into a quoted code
' list. KeyPr carries the last key between the key, activation and print handlers.
Imports ADODB
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Public Class PrtOikApd
	
	''' <summary>
	''' One recordset is reused by every query in the form, so each Open is paired with a Close
	''' before the next query can run.
	''' </summary>
	Private RstRslt As New ADODB.Recordset
    ''' <summary>
    ''' Last key code kept by the KeyDown handler; Activated reads F3 to take a search pick and 0 to
    ''' put focus on Ccode(0).
    ''' </summary>
    Private KeyPr As Short
    ''' <summary>
    ''' Field count filled by CountCtrls and passed to Lbmodule for Enter and arrow-key navigation.
    ''' </summary>
    Private FldCnt As Short
	''' <summary>
	''' While false, Up and Down are left to an open dropdown list instead of moving between fields.
	''' </summary>
	Private KeysEnable As Boolean

    Private Sub Eidos_DropDown(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Eidos.DropDown

        KeysEnable = False
    End Sub

	Private Sub Eidos_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Eidos.Leave

        KeysEnable = True
    End Sub

	Private Sub Apod_DropDown(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Apod.DropDown
		KeysEnable = False
	End Sub
	
	Private Sub Apod_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Apod.Leave
		KeysEnable = True
	End Sub
	
	Private Sub Ccode_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ccode.Enter
        ' Only the pattern box at index 2 selects its whole text on entry, so typing replaces the
        ' star pattern instead of adding to it.
        Dim Index As Short = Ccode.GetIndex(eventSender)
		
		If Index = 2 Then
            Ccode(2).SelectionStart = 0
            Ccode(2).SelectionLength = Ccode(2).MaxLength
        End If
	End Sub
	
    Private Sub Epilbut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Epilbut.Click
		Dim CurEmp As Short
		Dim PercLeft As Short
		Dim Stmt As String
		Dim ErgID As String
		
		ErgID = ""
		
		' Lists the employees of the first company in Eepon order; PrtData reruns the same filter
		' and order, because ScrStr marks rows by position.
		Stmt = "Select Eepon,Eonoma,Ecode From Ergaz Where Ergaz.EypalOrom<=2 And Eoikodom=1 And Ccode='" & Replace(Trim(Ccode(0).Text), "'", "''") & "' Order By Ergaz.Eepon"
        RstRslt.Open(Stmt, MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
		
		If RstRslt.RecordCount > 0 Then
            RstRslt.MoveFirst()
            Do
                ' Each entry is "Ecode Eepon Eonoma" followed by "|" as the item separator for
                ' Lbscroll.
                ErgID = ErgID & Trim(RstRslt.Fields(2).Value) & " " & Trim(RstRslt.Fields(0).Value) & " " & Trim(RstRslt.Fields(1).Value) & "|"

                RstRslt.MoveNext()
            Loop Until RstRslt.EOF
		End If

        RstRslt.Close()

		
		If ErgID <> "" Then
            Lbscroll.MdiParent = Main
            Lbscroll.Show()
            ' Centres the list in the main client area; with MainClWid 1000 and a list width 400
            ' the left edge is 300.
            CurEmp = (MainClWid - Lbscroll.Width) / 2
            PercLeft = (MainClHei - Lbscroll.Height) / 2

            Lbscroll.InitScroll(CurEmp, PercLeft, "Επιλογή Εργαζομένων", ErgID, True)
        End If
		
        ' Stores F4 so the next activation neither reads a search pick (F3) nor moves focus to
        ' Ccode(0) (0).
        KeyPr = System.Windows.Forms.Keys.F4
	End Sub

	Private Sub PrtOikApd_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
		CompSel = True
		' With the recordset released, the Leave handlers' IsNothing check makes any Leave fired
		' during closing do nothing.
		RstRslt = Nothing
	End Sub

	Private Sub Pcode_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Pcode.Enter
        Dim Index As Short = Pcode.GetIndex(eventSender)
		
		If Index = 2 Then
            Pcode(2).SelectionStart = 0
            Pcode(2).SelectionLength = Pcode(2).MaxLength
        End If
	End Sub
	
	Private Sub Ccode_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ccode.Leave
        Dim Index As Short = Ccode.GetIndex(eventSender)
		
		' Returns early once the form is closing and the recordset has been released.
		If IsNothing(RstRslt) Then Exit Sub
		
		Select Case Index
            Case 0, 1

                If Trim(Ccode(Index).Text) = "" Then
                    Cepon(Index).Text = ""
                    Exit Select
                End If

                ' A code not found in Company clears both the code and its name, so only known
                ' codes stay in the range boxes.
                RstRslt.Open("Select Cepon From Company Where Ccode='" & Replace(Trim(Ccode(Index).Text), "'", "''") & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)

                If RstRslt.RecordCount > 0 Then
                    Cepon(Index).Text = RstRslt.Fields(0).Value
                Else
                    Ccode(Index).Text = ""
                    Cepon(Index).Text = ""
                End If
                RstRslt.Close()
            Case 2
                ' Trims the pattern and pads it to 10 characters with stars; "AB" becomes
                ' "AB********".
                Ccode(2).Text = Trim(Ccode(2).Text)
                Ccode(2).Text = Ccode(2).Text & New String("*"c, 10 - Len(Ccode(2).Text))
        End Select
		
		' Recomputes whether the project fields apply after any company code changes.
		FixAll()
	End Sub
	
	Private Sub Pcode_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Pcode.Leave
        Dim Index As Short = Pcode.GetIndex(eventSender)
		
		If IsNothing(RstRslt) Then Exit Sub
		
		Select Case Index
            Case 0, 1
                If Trim(Pcode(Index).Text) = "" Then
                    Pper(Index).Text = ""
                    Exit Sub
                End If

                ' The company filter uses the Ccode box with the same index; FixAll enables these
                ' boxes only when Ccode(0) and Ccode(1) match, so either gives the same company.
                RstRslt.Open("Select Pper From Project Where Ccode='" & Replace(Trim(Ccode(Index).Text), "'", "''") & "' And Pcode='" & Replace(Trim(Pcode(Index).Text), "'", "''") & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)

                If RstRslt.RecordCount > 0 Then
                    Pper(Index).Text = RstRslt.Fields(0).Value
                Else
                    Pcode(Index).Text = ""
                    Pper(Index).Text = ""
                End If
                RstRslt.Close()
            Case 2
                Pcode(2).Text = Trim(Pcode(2).Text)
                ' Pads the project pattern to 10 characters with stars, the same way the company
                ' pattern is padded.
                Pcode(2).Text = Pcode(2).Text & New String("*"c, 10 - Len(Pcode(2).Text))
        End Select
		
		FixAll()
	End Sub
	
	Private Sub Exodos()

        Me.Close()
	End Sub

	Private Sub Find_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Find.Click
        Dim i As Short

        ' The fifth character of the sender's name gives the index: 0 and 1 select a company box,
        ' 2 and 3 select Pcode(0) and Pcode(1).
        i = CShort(Mid(eventSender.name, 5, 1))

		If i <= 1 Then
            Ccode(i).Focus()
            ' Sends F3 through the form's own key handler, so the button opens the same search
            ' form that F3 opens on that box.
            PrtOikApd_KeyDown(Me, New System.Windows.Forms.KeyEventArgs(Keys.F3))
        End If

		If i = 2 Or i = 3 Then
            Pcode(i - 2).Focus()
            PrtOikApd_KeyDown(Me, New System.Windows.Forms.KeyEventArgs(Keys.F3))
        End If
	End Sub
	
    Private Sub PrtOikApd_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
		Dim i As Short
		Dim CtrlName As String
		
        If Me.WindowState = FormWindowState.Minimized Then Exit Sub
		
		If KeyPr = System.Windows.Forms.Keys.F3 Then
            ' The first letter of the focused control's name tells which search opened the pick:
            ' "C" for company and "P" for project.
            CtrlName = Strings.Left(Me.ActiveControl.Name, 1)

            Select Case CtrlName
                Case "C"

                    i = Ccode.GetIndex(Me.ActiveControl)

                    If Trim(Gcode(0)) <> "" Then
                        Ccode(i).Text = Trim(Gcode(0))
                        ' Runs the Leave checks on the picked code so its name is filled in and
                        ' FixAll runs.
                        Ccode_Leave(Ccode(i), New System.EventArgs())
                    End If

                    If i = 0 Then
                        Ccode(1).Focus()
                    Else
                        Ccode(2).Focus()
                    End If

                Case "P"
                    i = Pcode.GetIndex(Me.ActiveControl)

                    ' Gcode(18) holds a 10-character company code followed by a 10-character
                    ' project code; the pick is used only when its company part equals Ccode(0).
                    If Trim(Strings.Left(Gcode(18), 10)) = Trim(Ccode(0).Text) Then
                        Pcode(i).Text = Trim(Mid(Gcode(18), 11, 10))
                        Pcode_Leave(Pcode(i), New System.EventArgs())

                        If i = 0 Then
                            Pcode(1).Focus()
                        Else
                            Pcode(2).Focus()
                        End If
                    End If
            End Select
            KeyPr = -1 ' The pick is taken once, not again at a later activation.

		End If
		
        If KeyPr = 0 Then Ccode(0).Focus()
	End Sub
	
    Private Sub PrtOikApd_MouseUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Me.MouseUp
        ' Dividing the MouseButtons value by &H100000 gives 1 for the left button (&H100000) and 2
        ' for the right button (&H200000).
        Dim Button As Short = eventArgs.Button \ &H100000

        Dim X As Single = VB6.PixelsToTwipsX(eventArgs.X)

        Dim Y As Single = VB6.PixelsToTwipsY(eventArgs.Y)

        If Button = 2 And ApdSel = 2 Then
            PopStr = "Αρχείο ΑΠΔ" & "|" & "Ηλεκτρονική Υποβολή" & "|" & "Εξοδος" & "|"

            LbPopUp.ShowDialog()

            ' PopSelected 3 is the third choice in the list and 0 means nothing was picked; in
            ' both cases nothing is printed.
            If PopSelected = 3 Or PopSelected = 0 Then Exit Sub

            PrtData()
        End If
	End Sub

	Private Sub ForAll_Click(ByVal sender As Object, ByVal e As System.EventArgs)
		' Clicks on Find buttons and on Button controls are skipped; other controls call the
		' form's Activate.
		If Strings.Left(CStr(sender.Name), 4) <> "Find" And Not TypeOf sender Is Button Then Activate()
	End Sub
	
	Private Sub Frm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Click
		Activate()
	End Sub
	
	Private Sub PrtOikApd_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

		Dim AllControls As List(Of Control) = New List(Of Control) 'this collection will contain a list of all form controls...
		' Walks the controls in tab order with GetNextControl until it returns Nothing, collecting
		' each one.
		Dim NextControl As Control = Me.GetNextControl(Me, True)
		AllControls.Add(NextControl)
		Do Until NextControl Is Nothing
            NextControl = Me.GetNextControl(NextControl, True)
            If Not NextControl Is Nothing Then
                AllControls.Add(NextControl)
            End If
        Loop

		For Each ctrl As Control In AllControls
            'attach handler to them all
            AddHandler ctrl.Click, AddressOf ForAll_Click
        Next


        'move form to correct location
        Me.Top = VB6.TwipsToPixelsY(150)
        Me.Left = VB6.TwipsToPixelsX(160)
        KeyPr = 0
        CompSel = False
        ScrStr = ""
        KeysEnable = True

        ' The second toolbar button is shown only when ApdOikSel is 2 or more, matching the second
        ' popup choice.
        Tools.Items.Item(1).Visible = ApdOikSel >= 2

        If ApdOikSel = 2 Then
            LoadPrtImages(Me, 1, ImgLst, Tools)
        Else
            LoadPrtImages(Me, 0, ImgLst, Tools)
        End If

		FixColors(Me)
		
		' FldCnt must be set before any Enter or arrow key reaches Lbmodule.
		CountCtrls(Me, FldCnt)
		
        Apod(0).SelectedIndex = 0
        Apod(1).SelectedIndex = 1

        Eidos.SelectedIndex = 0
        ' Both pattern boxes start as stars over their full MaxLength.
        Ccode(2).Text = New String("*"c, Ccode(2).MaxLength)
        Pcode(2).Text = New String("*"c, Pcode(2).MaxLength)
        Etos.Text = CStr(Year(Sdate))
        Mon.Text = CStr(Month(Sdate))

        ' A preset company fills both ends of the range and is validated, so its name appears and
        ' the project fields become enabled.
        If Scomp <> "" Then
            Ccode(0).Text = Scomp
            Ccode_Leave(Ccode(0), New System.EventArgs())
            Ccode(1).Text = Scomp
            Ccode_Leave(Ccode(1), New System.EventArgs())
        End If

        FixAll()
	End Sub

	Private Sub PrtOikApd_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        ' Modifier keys sit above bit 16 of KeyData, so Shift is 0 only when no Shift, Control or
        ' Alt is held; only plain keys are handled.
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        If Shift = 0 Then

            Select Case KeyCode
                Case System.Windows.Forms.Keys.Return
                    eventArgs.Handled = True
                    Lbmodule.KeyDown(Me, FldCnt, Me.ActiveControl.TabIndex, True)
                    KeyCode = 0
                    ' Enter also turns arrow navigation back on, in case a dropdown was closed
                    ' without leaving the list.
                    KeysEnable = True

                Case System.Windows.Forms.Keys.Up
                    If KeysEnable Then
                        eventArgs.Handled = True
                        Lbmodule.KeyUp(Me, FldCnt, Me.ActiveControl.TabIndex, True)
                        KeyCode = 0
                    End If

                Case System.Windows.Forms.Keys.Down
                    If KeysEnable Then
                        eventArgs.Handled = True
                        Lbmodule.KeyDown(Me, FldCnt, Me.ActiveControl.TabIndex, True)
                        KeyCode = 0
                    End If

                Case System.Windows.Forms.Keys.Escape
                    eventArgs.Handled = True
                    Exodos()

                Case System.Windows.Forms.Keys.F3
                    eventArgs.Handled = True

                    If Strings.Left(Me.ActiveControl.Name, 1) = "C" Then
                        If Ccode.GetIndex(Me.ActiveControl) <= 1 Then
                            LbCompSrch.MdiParent = Main
                            LbCompSrch.Show()
                        End If
                    End If

                    ' ProSrch returns its pick through Gcode(18), which the Activated handler
                    ' reads because KeyPr is left at F3.
                    If Strings.Left(Me.ActiveControl.Name, 1) = "P" Then
                        If Pcode.GetIndex(Me.ActiveControl) <= 1 Then
                            ProSrch.MdiParent = Main
                            ProSrch.Show()
                        End If
                    End If

                Case System.Windows.Forms.Keys.F10
                    eventArgs.Handled = True
                    PopSelected = 1 ' F10 runs the first button, unless the popup below picks another.

                    If ApdSel = 2 Then
                        PopStr = "Αρχείο ΑΠΔ" & "|" & "Ηλεκτρονική Υποβολή" & "|" & "Εξοδος" & "|"

                        LbPopUp.ShowDialog()
                        If PopSelected = 3 Or PopSelected = 0 Then Exit Sub
                    End If

                    PrtData()
                    KeyCode = 0
            End Select
        End If

        ' Keys that were handled and set KeyCode to 0 leave KeyPr at 0; F3 stays F3 for the
        ' Activated handler.
        KeyPr = KeyCode
	End Sub
	
	Private Sub PrtData()
		Dim Ccode0(2) As String
		Dim Pcode0(2) As String
		Dim ErgSel As String
		Dim i As Integer
		
		KeyPr = 0
		
		ErgSel = ""
		
		Ccode0(0) = Ccode(0).Text
		Ccode0(1) = Ccode(1).Text
		Ccode0(2) = Ccode(2).Text
		' The range values are copied into local arrays, so any change FixOria makes with width 10
		' stays out of the text boxes.
		FixOria(Ccode0(0), Ccode0(1), Ccode0(2), 10)
		
		Pcode0(0) = Pcode(0).Text
		Pcode0(1) = Pcode(1).Text
		Pcode0(2) = Pcode(2).Text
		FixOria(Pcode0(0), Pcode0(1), Pcode0(2), 10)

        ' The second choice raises ApdOikSel to 3 only for this call; the value is set back to 2
        ' after LbOik returns.
        If ApdOikSel = 2 And PopSelected = 2 Then ApdOikSel = 3

		If Trim(ScrStr) <> "" Then
            RstRslt.Open("Select Ecode From Ergaz Where Ergaz.EypalOrom<=2 And Eoikodom=1 And Ccode='" & Replace(Trim(Ccode(0).Text), "'", "''") & "' Order By Ergaz.Eepon", MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)

            If RstRslt.RecordCount > 0 Then
                RstRslt.MoveFirst()
                i = 1
                Do
                    ' Character i of ScrStr flags row i; each chosen Ecode is padded to 10
                    ' characters and quoted. For ScrStr "101" with codes A, B and C, this gives 'A
                    ' ','C         ', plus a trailing comma.
                    If Mid(ScrStr, i, 1) = "1" Then ErgSel = ErgSel & "'" & RstRslt.Fields(0).Value & New String(" "c, 10 - Len(RstRslt.Fields(0).Value)) & "',"

                    RstRslt.MoveNext()
                    i = i + 1
                Loop Until RstRslt.EOF
            End If
			
            RstRslt.Close()
            ' Drops the final comma; ErgSel stays empty when no employee is flagged.
            If ErgSel <> "" Then ErgSel = Strings.Left(ErgSel, Len(ErgSel) - 1)
        End If
		
        LbOik.PrtOikApd(Ccode0(0), Ccode0(1), Ccode0(2), Pcode0(0), Pcode0(1), Pcode0(2), Val(Etos.Text), Val(Mon.Text), Eidos.SelectedIndex, Apod(0).SelectedIndex, Apod(1).SelectedIndex, ErgSel, PrtTeka.CheckState = CheckState.Checked)

        If ApdOikSel = 3 Then ApdOikSel = 2

        ' Clears the employee selection so it does not carry over to the next print.
        ScrStr = ""
    End Sub

	Private Sub Mon_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Mon.Enter
		Mon.SelectionStart = 0
		Mon.SelectionLength = Mon.MaxLength
	End Sub
	
	Private Sub Mon_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Mon.Leave
		FixNumTxt(Mon, 0, False)

        ' A month of 0 or above 12 falls back to the month of Sdate.
        If Val(Mon.Text) = 0 Or Val(Mon.Text) > 12 Then Mon.Text = CStr(Month(Sdate))
    End Sub
	
	Private Sub Etos_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Etos.Enter
		Etos.SelectionStart = 0
		Etos.SelectionLength = Etos.MaxLength
	End Sub
	
	Private Sub Etos_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Etos.Leave
		FixNumTxt(Etos, 0, False)

        ' A year shorter than four characters falls back to the year of Sdate.
        If Len(Trim(Etos.Text)) < 4 Then Etos.Text = CStr(Year(Sdate))
    End Sub

    Private Sub Tools_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button1.Click, Button2.Click, Button3.Click
        Dim Button As ToolStripItem = eventSender
        Dim pos As Integer
        pos = Button.Owner.Items.IndexOf(Button)
        Select Case pos
            Case 0, 1
                ' Toolbar positions 0 and 1 set PopSelected to 1 and 2, the same values as the
                ' first two popup choices.
                PopSelected = Button.Owner.Items.IndexOf(Button) + 1

                PrtData()

            Case 2
                Exodos()

        End Select
    End Sub

	Private Sub FixAll()
		' Project fields are enabled only when both company codes are equal and not blank; "A" and
		' "A" enables them, while "A" and "B" disables them.
		Pcode(0).Enabled = Ccode(0).Text = Ccode(1).Text And Trim(Ccode(0).Text) <> ""
		Pcode(1).Enabled = Pcode(0).Enabled
		Pcode(2).Enabled = Pcode(0).Enabled
		Find(2).Enabled = Pcode(0).Enabled
		Find(3).Enabled = Pcode(0).Enabled


		' When the company range spans different codes, the project range is cleared and its
		' pattern is reset to stars.
		If Ccode(0).Text <> Ccode(1).Text Then
			Pcode(0).Text = ""
			Pcode(1).Text = ""
			Pcode(2).Text = New String("*"c, Pcode(2).MaxLength)
			
			Pper(0).Text = ""
			Pper(1).Text = ""
		End If
	End Sub
End Class
