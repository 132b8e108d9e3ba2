' Handles the navigation and lookup events of a form whose record is spread over six tab pages: a
' header page and five pages of Tcod/Tper/Tst field rows. Pressing F3, directly or through a Find
' button, opens a lookup window for the focused field. When the form is activated again,
' TrapDt_Activated copies the lookup's choice back into that field. Keypr is the shared state
' linking the two: KeyDown stores the last handled key in it, zeroing it for Return, Down, Up and
' F10, and Load sets it to 0 so that the first activation resets to the header page.
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Partial Public Class TrapDt
    Inherits System.Windows.Forms.Form

	''' <summary>
	''' Each page owns a fixed block of TabIndex values: the header has 1–8, then each Tcod page has
	''' 60 (9–68, 69–128, and so on). If the focused control lies outside the new page's block,
	''' focus jumps to that page's first field so keyboard movement starts inside the visible page.
	''' </summary>
	Private Sub TrapTab_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TrapTab.SelectedIndexChanged
		Static tab As Short = TrapTab.SelectedIndex
		Select Case TrapTab.SelectedIndex
			Case 0
				If (Me.ActiveControl.TabIndex >= 1 And Me.ActiveControl.TabIndex <= 8) = False Then
					Tfile.Focus()
				End If
			Case 1
				If (Me.ActiveControl.TabIndex >= 9 And Me.ActiveControl.TabIndex <= 68) = False Then
					Tcod1(0).Focus()
				End If
			Case 2
				If (Me.ActiveControl.TabIndex >= 69 And Me.ActiveControl.TabIndex <= 128) = False Then
					Tcod2(0).Focus()
				End If
			Case 3
				If (Me.ActiveControl.TabIndex >= 129 And Me.ActiveControl.TabIndex <= 188) = False Then
					Tcod3(0).Focus()
				End If
			Case 4
				If (Me.ActiveControl.TabIndex >= 189 And Me.ActiveControl.TabIndex <= 248) = False Then
					Tcod4(0).Focus()
				End If
			Case 5
				If (Me.ActiveControl.TabIndex >= 249 And Me.ActiveControl.TabIndex <= 308) = False Then
					Tcod5(0).Focus()
				End If
		End Select
		' No other page may be shown while Tcode is empty, so the user is sent back to the header.
		If TrapTab.SelectedIndex <> 0 And Tcode.Text = "" Then TrapTab.SelectedIndex = 0
		tab = TrapTab.SelectedIndex
	End Sub

	Private Sub Find_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Find.Click
		Dim Index As Short
        ' The button number comes from characters 5–6 of its name, so a name like Find12 gives 12
        ' and Find7 gives 7.
        Index = CShort(Mid(eventSender.name, 5, 2))
        Select Case Index
			Case 0
				If Tcode.Enabled = True Then
					Tcode.Focus()
				End If
			' Buttons 1–15 map to rows 0–14 of the first page, 16–30 to the second, and so on; for
			' example 18 focuses Tcod2(2).
			Case 1 To 15
				Tcod1(Index - 1).Focus()
			Case 16 To 30
				Tcod2(Index - 16).Focus()
			Case 31 To 45
				Tcod3(Index - 31).Focus()
			Case 46 To 60
				Tcod4(Index - 46).Focus()
			Case 61 To 75
				Tcod5(Index - 61).Focus()
			Case 76
				GetFile()
		End Select
		' Simulates F3 on the newly focused field, so its lookup opens and Keypr ends up as F3 for
		' the return trip through TrapDt_Activated.
		TrapDt_KeyDown(Me, New System.Windows.Forms.KeyEventArgs(System.Windows.Forms.Keys.F3))
	End Sub

	''' <summary>
	''' Lets the user pick an executable and puts its full path into Tkryp; the dialog starts in
	''' GlbPath when that is set, otherwise in the application's folder.
	''' </summary>
	Private Sub GetFile()
		On Error GoTo ErrorHandler
        Dim Result As Short
        Dim FileSelect As String
        If GlbPath <> "" Then
            ComDlgOpen.InitialDirectory = GlbPath
        Else
            ComDlgOpen.InitialDirectory = My.Application.Info.DirectoryPath
        End If
        ComDlgOpen.Filter = "Exe(*.Exe)|*.Exe"
        ComDlgOpen.FilterIndex = 0
        ComDlgOpen.Title = "Επιλογή Προγράμματος Κρυπτογράφησης"
        Result = ComDlgOpen.ShowDialog
        ' On cancel Tkryp keeps its old text and only a message is shown.
        If Result = DialogResult.Cancel Then
            Dim response As Short = MsgBox("Η ενέργεια ακυρώθηκε.", MsgBoxStyle.OkOnly, "Πρόβλημα Εκτύπωσης")
            Exit Sub
        Else
            FileSelect = ComDlgOpen.FileName
            Tkryp.Text = FileSelect
        End If

' Reached after a successful pick as well as on an error, so any error ends the method without a
' message.
ErrorHandler:
		On Error GoTo 0
	End Sub

	''' <summary>
	''' Runs each time focus returns to this form, including when a lookup window opened by F3
	''' closes.
	''' </summary>
	Private Sub TrapDt_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
		If Me.WindowState = System.Windows.Forms.FormWindowState.Minimized Then Exit Sub
		' Keypr = F3 means this activation follows a lookup; the first five letters of the focused
		' control's name tell which lookup it was and where its result goes.
		If Keypr = System.Windows.Forms.Keys.F3 Then
			Select Case Microsoft.VisualBasic.Left(Me.ActiveControl.Name, 5)
				Case "Tcode"
					' Gcode(1) holds the code picked in the code search; once Tcode has a value
					' the record is loaded and focus moves to the first header field, otherwise
					' focus stays on Tcode.
					If Trim(Lbprog.Gcode(1)) <> "" Then Tcode.Text = Trim(Lbprog.Gcode(1))
					If Tcode.Text <> "" Then
						LoadTrapCod()
						Tfile.Focus()
					Else
						Tcode.Focus()
					End If
				Case "Tcod1"
					Index = Tcod1.GetIndex(CType(Me.ActiveControl, System.Windows.Forms.TextBox))
					' A ScrSel of 0 means nothing was picked and the row is left alone. A pick is
					' written as two digits, so 7 becomes "07" and 12 stays "12". Its text from
					' GetVarLekt goes into the matching Tper box, and focus moves on to the row's
					' Tst box.
					If Lbprog.ScrSel <> 0 Then
                        Tcod1(Index).Text = IIf(Lbprog.ScrSel <= 9, "0" & CStr(Lbprog.ScrSel), CStr(Lbprog.ScrSel))
						Tper1(Index).Text = GetVarLekt(Lbprog.ScrSel)
						Tst1(Index).Focus()
					End If
				Case "Tcod2"
					Index = Tcod2.GetIndex(CType(Me.ActiveControl, System.Windows.Forms.TextBox))
					If Lbprog.ScrSel <> 0 Then
                        Tcod2(Index).Text = IIf(Lbprog.ScrSel <= 9, "0" & CStr(Lbprog.ScrSel), CStr(Lbprog.ScrSel))
						Tper2(Index).Text = GetVarLekt(Lbprog.ScrSel)
						Tst2(Index).Focus()
					End If
				Case "Tcod3"
					Index = Tcod3.GetIndex(CType(Me.ActiveControl, System.Windows.Forms.TextBox))
					If Lbprog.ScrSel <> 0 Then
                        Tcod3(Index).Text = IIf(Lbprog.ScrSel <= 9, "0" & CStr(Lbprog.ScrSel), CStr(Lbprog.ScrSel))
						Tper3(Index).Text = GetVarLekt(Lbprog.ScrSel)
						Tst3(Index).Focus()
					End If
				Case "Tcod4"
					Index = Tcod4.GetIndex(CType(Me.ActiveControl, System.Windows.Forms.TextBox))
					If Lbprog.ScrSel <> 0 Then
                        Tcod4(Index).Text = IIf(Lbprog.ScrSel <= 9, "0" & CStr(Lbprog.ScrSel), CStr(Lbprog.ScrSel))
						Tper4(Index).Text = GetVarLekt(Lbprog.ScrSel)
						Tst4(Index).Focus()
					End If
				Case "Tcod5"
					Index = Tcod5.GetIndex(CType(Me.ActiveControl, System.Windows.Forms.TextBox))
					If Lbprog.ScrSel <> 0 Then
                        Tcod5(Index).Text = IIf(Lbprog.ScrSel <= 9, "0" & CStr(Lbprog.ScrSel), CStr(Lbprog.ScrSel))
						Tper5(Index).Text = GetVarLekt(Lbprog.ScrSel)
						Tst5(Index).Focus()
					End If
				Case "Tkryp"
					GetFile()
			End Select
		End If
		' Keypr is 0 on the first activation after Load and after Return, Up, Down or F10, so the
		' form returns to the header page with focus on Tcode, or on Tfile when Tcode is disabled.
		If Keypr = 0 Then
			TrapTab.SelectedIndex = 0
			If Tcode.Enabled = False Then
				Tfile.Focus()
			Else
				Tcode.Focus()
			End If
		End If
	End Sub

	Private Sub TrapDt_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		Keypr = 0
		KeysEnable = True
		Ergasia = 0
		' Centres the form horizontally in the main client area and places it a quarter of the
		' free height from the top.
		Me.Left = CInt((MainClWid - Me.Width) / 2)
		Me.Top = CInt((MainClHei - Me.Height) / 4)

		FixColors(Me)
		' FldCnt is filled here and later passed to Lbmodule on every Return, Up and Down move.
		CountCtrls(Me, FldCnt)

		' These four buttons start disabled when the form opens.
		SaveBut.Enabled = False
		DelBut.Enabled = False
		PrtBut.Enabled = False
		FlBut.Enabled = False
		' Pipe-separated list of field names, ending in a pipe, that the F3 lookup on any Tcod box
		' passes to Lbscroll.InitScroll.
		Vars = "Σταθερό|Ετος|Μήνας|Α/Α Ταινίας|ΕΕΜΜΗΗ|ΗΗΜΜΕΕ|ΣυνολοΕγγραφών|ΣυνολοΕργαζ|ΣυνολοΧρέωσης|ΑαΕργαζ|ΕργαζIBAN|ΠιστωσηΕργαζ|Επώνυμο|Ονομα|Πατρώνυμο|ΑΦΜ|ΑριθμΤαυτ|ΚωδικοςΕργαζ|ΕΕΕΕΜΜΗΗ|ΗΗΜΜΕΕΕΕ|HH:MM:SS|ΥποκΤράπεζας|ΣυνολοΥποκΤράπ|HHMMSS|ΕταιρIBAN|ΛογαρΕργαζ|"
	End Sub


	Private Sub ExitBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ExitBut.Click
		' Drops the shared AdoRslt reference before the form closes.
		AdoRslt = Nothing
		Me.Close()
    End Sub

    Private Sub TrapDt_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode

        Select Case KeyCode
            ' Return always advances to the next field and sets KeysEnable back to True; Down and
            ' Up only move while KeysEnable is True, and FindTab follows each move.
            Case System.Windows.Forms.Keys.Return
                eventArgs.Handled = True
                Lbmodule.KeyDown(Me, FldCnt, Me.ActiveControl.TabIndex, True)
                FindTab()
                KeyCode = 0
                KeysEnable = True

            Case System.Windows.Forms.Keys.Down
                If KeysEnable = True Then
                    eventArgs.Handled = True
                    Lbmodule.KeyDown(Me, FldCnt, Me.ActiveControl.TabIndex, True)
                    FindTab()
                    KeyCode = 0
                End If

            Case System.Windows.Forms.Keys.Up
                If KeysEnable = True Then
                    eventArgs.Handled = True
                    Lbmodule.KeyUp(Me, FldCnt, Me.ActiveControl.TabIndex, True)
                    FindTab()
                    KeyCode = 0
                End If

            ' PageUp and PageDown cycle through the pages and wrap around, so PageUp on page 0
            ' shows the last page; the SelectedIndexChanged handler still forces page 0 while
            ' Tcode is empty.
            Case System.Windows.Forms.Keys.PageUp
                eventArgs.Handled = True
                If TrapTab.SelectedIndex > 0 Then
                    TrapTab.SelectedIndex = TrapTab.SelectedIndex - 1
                Else
                    TrapTab.SelectedIndex = TrapTab.TabPages.Count - 1
                End If

            Case System.Windows.Forms.Keys.PageDown
                eventArgs.Handled = True
                If TrapTab.SelectedIndex < (TrapTab.TabPages.Count - 1) Then
                    TrapTab.SelectedIndex = TrapTab.SelectedIndex + 1
                Else
                    TrapTab.SelectedIndex = 0
                End If

            ' Escape closes the form when no code is entered; otherwise it calls InitData and the
            ' form stays open.
            Case System.Windows.Forms.Keys.Escape
                eventArgs.Handled = True
                If Tcode.Text = "" Then
                    ExitBut_Click(ExitBut, New System.EventArgs())
                Else
                    InitData()
                End If

            Case System.Windows.Forms.Keys.F2
                eventArgs.Handled = True
                DelBut_Click(DelBut, New System.EventArgs())

            ' F3 opens a lookup beside the focused field: the code search for Tcode, or the
            ' field-name list for any Tcod box. The choice is read back in TrapDt_Activated.
            Case System.Windows.Forms.Keys.F3
                eventArgs.Handled = True
                Select Case Microsoft.VisualBasic.Left(Me.ActiveControl.Name, 5)
                    Case "Tcode"
                        CodeSelected = 9
                        LbCodesSrch.MdiParent = Main
                        LbCodesSrch.Show()
                    Case "Tcod1"
                        Lbscroll.MdiParent = Main
                        Lbscroll.Show()
                        Index = Tcod1.GetIndex(CType(Me.ActiveControl, System.Windows.Forms.TextBox))
                        Dim R As Object, c As Short
                        ' The lookup position is in twips: the form position plus the box
                        ' position, then 300 to the right and 300 upward. At 15 twips per pixel, a
                        ' form at Left 100 and a box at Left 50 give 1500 + 750 + 300 = 2550.
                        R = VB6.PixelsToTwipsX(Me.Left) + VB6.PixelsToTwipsX(Tcod1(Index).Left) + 300 ''300 Offset
                        c = VB6.PixelsToTwipsY(Me.Top) + VB6.PixelsToTwipsY(Tcod1(Index).Top) - 300
                        Lbscroll.InitScroll((R), c, "Επιλογή Πεδίου", Vars, False)
                    Case "Tcod2"
                        Lbscroll.MdiParent = Main
                        Lbscroll.Show()
                        Index = Tcod2.GetIndex(CType(Me.ActiveControl, System.Windows.Forms.TextBox))
                        Dim R As Object, c As Short
                        R = VB6.PixelsToTwipsX(Me.Left) + VB6.PixelsToTwipsX(Tcod2(Index).Left) + 300 ''300 Offset
                        c = VB6.PixelsToTwipsY(Me.Top) + VB6.PixelsToTwipsY(Tcod2(Index).Top) - 300
                        Lbscroll.InitScroll((R), c, "Επιλογή Πεδίου", Vars, False)
                    Case "Tcod3"
                        Lbscroll.MdiParent = Main
                        Lbscroll.Show()
                        Index = Tcod3.GetIndex(CType(Me.ActiveControl, System.Windows.Forms.TextBox))
                        Dim R As Object, c As Short
                        R = VB6.PixelsToTwipsX(Me.Left) + VB6.PixelsToTwipsX(Tcod3(Index).Left) + 300 ''300 Offset
                        c = VB6.PixelsToTwipsY(Me.Top) + VB6.PixelsToTwipsY(Tcod3(Index).Top) - 300
                        Lbscroll.InitScroll((R), c, "Επιλογή Πεδίου", Vars, False)
                    Case "Tcod4"
                        Lbscroll.MdiParent = Main
                        Lbscroll.Show()
                        Index = Tcod4.GetIndex(CType(Me.ActiveControl, System.Windows.Forms.TextBox))
                        Dim R As Object, c As Short
                        R = VB6.PixelsToTwipsX(Me.Left) + VB6.PixelsToTwipsX(Tcod4(Index).Left) + 300 ''300 Offset
                        c = VB6.PixelsToTwipsY(Me.Top) + VB6.PixelsToTwipsY(Tcod4(Index).Top) - 300
                        Lbscroll.InitScroll((R), c, "Επιλογή Πεδίου", Vars, False)
                    Case "Tcod5"
                        Lbscroll.MdiParent = Main
                        Lbscroll.Show()
                        Index = Tcod5.GetIndex(CType(Me.ActiveControl, System.Windows.Forms.TextBox))
                        Dim R As Object, c As Short
                        R = VB6.PixelsToTwipsX(Me.Left) + VB6.PixelsToTwipsX(Tcod5(Index).Left) + 300 ''300 Offset
                        c = VB6.PixelsToTwipsY(Me.Top) + VB6.PixelsToTwipsY(Tcod5(Index).Top) - 300
                        Lbscroll.InitScroll((R), c, "Επιλογή Πεδίου", Vars, False)
                End Select

            Case System.Windows.Forms.Keys.F4
                eventArgs.Handled = True
                PrtBut_Click(PrtBut, New System.EventArgs())

            Case System.Windows.Forms.Keys.F6
                eventArgs.Handled = True
                FlBut_Click(FlBut, New System.EventArgs())

            Case System.Windows.Forms.Keys.F10
                eventArgs.Handled = True
                SaveBut_Click(SaveBut, New System.EventArgs())
                KeyCode = 0

        End Select
        ' Stores the handled key for TrapDt_Activated. Keys that zeroed KeyCode leave Keypr at 0,
        ' so the next activation resets to the header page, while F3 stays non-zero so the lookup
        ' result is read back.
        Keypr = KeyCode ''Returns KeyCode to its origin
    End Sub

End Class
