' Handles the events of a four-page data-entry form. When focus leaves a field, the code trims its
' text, checks dates and tax numbers, and removes a trailing line break. It moves focus between
' tab pages using TabIndex ranges and links the calendar and lookup icons to their fields. A
' lookup focuses its field and sends F3 to the form's KeyDown handler; when KeyPr is F3, Activated
' copies the matching Gcode entry into the focused field. Ergasia(5) decides the first field
' focused on page 0 and whether a company code must be active.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Public Class YpoDt
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Ccode_Leave clears this label together with Ccode when it rejects a company code, and passes
	''' its text to LoadFrmComp.
	''' </summary>
	Public WithEvents Cepon As System.Windows.Forms.Label
	Public WithEvents YesNo0 As System.Windows.Forms.ComboBox
	Public WithEvents Ypar As System.Windows.Forms.TextBox
	Public WithEvents Ylog As System.Windows.Forms.TextBox
	Public WithEvents Yika As System.Windows.Forms.TextBox
	Public WithEvents Ythl As System.Windows.Forms.TextBox
	Public WithEvents Ytk As System.Windows.Forms.TextBox
	Public WithEvents Ycity As System.Windows.Forms.TextBox
	Public WithEvents Ccode As System.Windows.Forms.TextBox
	Public WithEvents Yaddr As System.Windows.Forms.TextBox
	Public WithEvents Ycode As System.Windows.Forms.TextBox
	Public WithEvents YkadEfor As System.Windows.Forms.TextBox
	Public WithEvents Tafm As System.Windows.Forms.TextBox
	Public WithEvents TeponOno As System.Windows.Forms.TextBox
	Public WithEvents Iafm As System.Windows.Forms.TextBox
	Public WithEvents IeponOno As System.Windows.Forms.TextBox
	''' <summary>
	''' Find_Click reads the number after "Find" in the name, so this icon starts the lookup for
	''' Ykad1 and Find9 starts it for Ykad0.
	''' </summary>
	Public WithEvents Find10 As System.Windows.Forms.PictureBox
	Public WithEvents Ykad1 As System.Windows.Forms.TextBox
	Public WithEvents Lbl75 As System.Windows.Forms.Label
	Public WithEvents Find9 As System.Windows.Forms.PictureBox
	Public WithEvents Ykad0 As System.Windows.Forms.TextBox
	Public WithEvents Lbl43 As System.Windows.Forms.Label
	''' <summary>
	''' Clicking this icon fills Tlhxh from the calendar and shows page 2.
	''' </summary>
	Public WithEvents Cal1 As System.Windows.Forms.PictureBox
	Public WithEvents Tlhxh As System.Windows.Forms.TextBox
	Public WithEvents Lbl44 As System.Windows.Forms.Label
	Public WithEvents Cal2 As System.Windows.Forms.PictureBox
	Public WithEvents Ilhxh As System.Windows.Forms.TextBox
	Public WithEvents Lbl42 As System.Windows.Forms.Label
	Public WithEvents YweekAp As System.Windows.Forms.ComboBox

	''' <summary>
	''' Selecting MaxLength characters from position 0 covers the whole text, so the next keystroke
	''' replaces it.
	''' </summary>
	Private Sub Tlhxh_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Tlhxh.Enter
		Tlhxh.SelectionStart = 0
		Tlhxh.SelectionLength = Tlhxh.MaxLength
	End Sub
	''' <summary>
	''' The trimmed text is written back. If the text is not empty and FixDate rejects it, the field
	''' is cleared, so it ends up blank or holding text that FixDate accepted.
	''' </summary>
	Private Sub Tlhxh_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Tlhxh.Leave
		Dim s As String = VB.Trim(Tlhxh.Text)
		If s <> "" And Not FixDate(s) Then
			s = ""
		End If
		Tlhxh.Text = s
	End Sub

	Private Sub Ilhxh_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ilhxh.Enter
		Ilhxh.SelectionStart = 0
		Ilhxh.SelectionLength = Ilhxh.MaxLength
	End Sub
	''' <summary>
	''' Follows the same blank-or-accepted rule as Tlhxh_Leave, for the second date field.
	''' </summary>
	Private Sub Ilhxh_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ilhxh.Leave
		Dim s As String = VB.Trim(Ilhxh.Text)
		If s <> "" And Not FixDate(s) Then
			s = ""
		End If
		Ilhxh.Text = s
	End Sub
	''' <summary>
	''' Removes one trailing CR LF pair. For "Main St" followed by a line break, the length is 9,
	''' Mid from position 8 reads the pair, and Left keeps 7 characters. Only one pair is removed.
	''' </summary>
	Private Sub Yaddr_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Yaddr.Leave

		' With fewer than two characters the Mid start below would be 0 or less, which Mid does
		' not accept, so the handler stops here.
		If Len(Yaddr.Text) < 2 Then Exit Sub
		If Mid(Yaddr.Text, Len(Yaddr.Text) - 1, 2) = vbCrLf Then
			Yaddr.Text = VB.Left(Yaddr.Text, Len(Yaddr.Text) - 2)
		End If

	End Sub
	''' <summary>
	''' Removes the trailing CR LF the same way as Yaddr_Leave.
	''' </summary>
	Private Sub Ycity_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ycity.Leave

		If Len(Ycity.Text) < 2 Then Exit Sub
		If Mid(Ycity.Text, Len(Ycity.Text) - 1, 2) = vbCrLf Then
			Ycity.Text = VB.Left(Ycity.Text, Len(Ycity.Text) - 2)
		End If

	End Sub
	''' <summary>
	''' Removes the trailing CR LF the same way as Yaddr_Leave.
	''' </summary>
	Private Sub Ytk_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ytk.Leave

		If Len(Ytk.Text) < 2 Then Exit Sub
		If Mid(Ytk.Text, Len(Ytk.Text) - 1, 2) = vbCrLf Then
			Ytk.Text = VB.Left(Ytk.Text, Len(Ytk.Text) - 2)
		End If

	End Sub
	''' <summary>
	''' Removes the trailing CR LF the same way as Yaddr_Leave.
	''' </summary>
	Private Sub Ythl_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ythl.Leave

		If Len(Ythl.Text) < 2 Then Exit Sub
		If Mid(Ythl.Text, Len(Ythl.Text) - 1, 2) = vbCrLf Then
			Ythl.Text = VB.Left(Ythl.Text, Len(Ythl.Text) - 2)
		End If

	End Sub
	''' <summary>
	''' ShowDialog blocks until the calendar closes, so Wdate is read only afterwards. Whatever it
	''' holds then goes into YdatPin, and page 0 is shown.
	''' </summary>
	Private Sub Cal0_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Cal0.Click
		Lbcalendar.ShowDialog()
		YdatPin.Text = Wdate
		YpoTab.SelectedIndex = 0
	End Sub
	Private Sub Cal1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Cal1.Click
		Lbcalendar.ShowDialog()
		Tlhxh.Text = Wdate
		YpoTab.SelectedIndex = 2
	End Sub
	Private Sub Cal2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Cal2.Click
		Lbcalendar.ShowDialog()
		Ilhxh.Text = Wdate
		YpoTab.SelectedIndex = 3
	End Sub
	Private Sub HlpImg_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles HlpImg.Click
		LoadHelp()  ' βοηθεια επεξεργασιας 2016.09.01
	End Sub
	''' <summary>
	''' If the focused control's TabIndex already falls in the new page's range, focus stays where
	''' it is. Otherwise the page's default field is focused. The ranges are 0–14, 15–22, 23–30 and
	''' 31–38, the same ones FindTab uses.
	''' </summary>
	Private Sub YpoTab_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles YpoTab.SelectedIndexChanged
		Static OldTab As Short = YpoTab.SelectedIndex
		Select Case YpoTab.SelectedIndex
			Case 0
				If ActiveControl.TabIndex >= 0 And ActiveControl.TabIndex <= 14 Then
				Else : If Ergasia(5) = 1 And Trim(Ccode.Text) = "" Then Ccode.Focus() : Exit Select
					If Ergasia(5) = 4 Then Ycode.Focus() : Exit Select
					Yaddr.Focus() : Exit Select
				End If
			Case 1
				If ActiveControl.TabIndex >= 15 And ActiveControl.TabIndex <= 22 Then
				Else : TeponOno.Focus()
				End If
			Case 2
				If ActiveControl.TabIndex >= 23 And ActiveControl.TabIndex <= 30 Then
				Else : IeponOno.Focus()
				End If
			Case 3
				If ActiveControl.TabIndex >= 31 And ActiveControl.TabIndex <= 38 Then
				Else : PerCode.Focus()
				End If
		End Select
		OldTab = YpoTab.SelectedIndex
	End Sub
	''' <summary>
	''' Maps the focused control's TabIndex back to its page. A TabIndex outside 0–38 leaves the
	''' current page unchanged. These ranges must change together with the handler above.
	''' </summary>
	Private Sub FindTab()
		Dim balc As Integer
		balc = ActiveControl.TabIndex

		If balc >= 0 And balc <= 14 Then
			YpoTab.SelectedIndex = 0
		ElseIf balc >= 15 And balc <= 22 Then
			YpoTab.SelectedIndex = 1
		ElseIf balc >= 23 And balc <= 30 Then
			YpoTab.SelectedIndex = 2
		ElseIf balc >= 31 And balc <= 38 Then
			YpoTab.SelectedIndex = 3
		End If
	End Sub
	Private Sub Ccode_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ccode.Leave
		LoadFrmComp(Me, Ccode.Text, Cepon.Text)
		' In mode 1, if the code is not empty but the loaded company has Cactive 0, the code shows
		' message 50 and clears both the code and the label.
		If GlComp.Cactive = 0 And Trim(Ccode.Text) <> "" And Ergasia(5) = 1 Then ErrMess(50, "", "", 0) : Ccode.Text = "" : Cepon.Text = ""
	End Sub

	Private Sub Find_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Find.Click
		' The name after its first four characters is the index. For "Find10", Mid from position 5
		' gives "10", so Ykad1 is focused.
		Select Case CShort(VB.Mid(CStr(eventSender.name), 5))
			Case 0
				' If Ccode is disabled, the handler returns here, so no F3 lookup is sent for it.
				If Not Ccode.Enabled Then Exit Sub
				Ccode.Focus()
			Case 1 : Yika.Focus()
			Case 2 : YkadEfor.Focus()
			Case 3 : PerCode.Focus()
			Case 4 : KalCode.Focus()
			Case 5 : DimCode.Focus()
			Case 6 : KoinCode.Focus()
			Case 7 : OaedCode.Focus()
			Case 8 : SepeCode.Focus()
			Case 9 : Ykad0.Focus()
			Case 10 : Ykad1.Focus()
		End Select
		' Sends F3 to the form's key handler as though the user had pressed it in the field just
		' focused.
		YpoDt_KeyDown(Me, New System.Windows.Forms.KeyEventArgs(Keys.F3))
	End Sub

	Private Sub Iafm_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Iafm.Leave
		' The extra parentheses pass the text by value, so CheckAfm cannot write back into the
		' field even if its parameter is ByRef.
		CheckAfm((Iafm.Text), True)
	End Sub
	Private Sub tafm_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Tafm.Leave
		CheckAfm((Tafm.Text), True)
	End Sub
	Private Sub YpoDt_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
		' While the form is minimized, activation changes neither field values nor focus.
		If WindowState = System.Windows.Forms.FormWindowState.Minimized Then Exit Sub

		' This branch runs when KeyPr holds Keys.F3: the code in Gcode is
		' copied into the focused field, and focus moves on to the next field.
		If KeyPr = Keys.F3 Then

			' Only the first five characters of the control name are compared, so "YkadE" matches
			' YkadEfor and "PerCo" matches PerCode. Focus moves on even when the Gcode entry is
			' blank.
			Select Case VB.Left(Me.ActiveControl.Name, 5)
				Case "Ccode"
					' Besides copying the code, this branch reloads the company through
					' LoadFrmComp. The Yika branch does the same through LoadIka.
					If Trim(Gcode(0)) <> "" Then Ccode.Text = Trim(Gcode(0)) : LoadFrmComp(Me, Ccode.Text, Cepon.Text)

					Ycode.Focus()
				Case "Yika"
					If Trim(Gcode(2)) <> "" Then Yika.Text = Trim(Gcode(2)) : LoadIka()

					Ylog.Focus()
				Case "YkadE"
					If Trim(Gcode(28)) <> "" Then YkadEfor.Text = Trim(Gcode(28))

					Ypar.Focus()
				Case "PerCo"
					If Trim(Gcode(30)) <> "" Then PerCode.Text = Trim(Gcode(30))

					KalCode.Focus()
				Case "KalCo"
					If Trim(Gcode(31)) <> "" Then KalCode.Text = Trim(Gcode(31))

					DimCode.Focus()
				Case "DimCo"
					If Trim(Gcode(32)) <> "" Then DimCode.Text = Trim(Gcode(32))

					KoinCode.Focus()
				Case "KoinC"
					If Trim(Gcode(33)) <> "" Then KoinCode.Text = Trim(Gcode(33))

					OaedCode.Focus()
				Case "OaedC"
					If Trim(Gcode(34)) <> "" Then OaedCode.Text = Trim(Gcode(34))

					SepeCode.Focus()
				Case "SepeC"
					If Trim(Gcode(35)) <> "" Then SepeCode.Text = Trim(Gcode(35))

					YprotPin.Focus()
				Case "Ykad0"
					' Ykad0 and Ykad1 both take their value from Gcode(6).
					If Trim(Gcode(6)) <> "" Then Ykad0.Text = Trim(Gcode(6))

					Ykad1.Focus()
				Case "Ykad1"
					If Trim(Gcode(6)) <> "" Then Ykad1.Text = Trim(Gcode(6))
					' Πλαισια με comboboxes
					YesNo0.Focus()
			End Select
		End If

		' With KeyPr 0, page 0 is shown. Focus goes to Ccode if it is enabled, otherwise to Ycode
		' if that is enabled, and otherwise to Yaddr.
		If KeyPr = 0 Then
			YpoTab.SelectedIndex = 0
			If Not Ccode.Enabled Then
				If Ycode.Enabled Then Ycode.Focus() Else Yaddr.Focus()
			Else
				Ccode.Focus()
			End If
		End If
	End Sub

	''' <summary>
	''' Calls Activate on clicks from controls whose names do not start with "Find" and that are not
	''' buttons.
	''' </summary>
	Private Sub ForAll_Click(ByVal sender As Object, ByVal e As EventArgs)
		If VB.Left(sender.Name, 4) <> "Find" And Not TypeOf sender Is System.Windows.Forms.Button Then Me.Activate()
	End Sub
	''' <summary>
	''' A click on the form surface activates the form.
	''' </summary>
	Private Sub Frm_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Click
		Me.Activate()
	End Sub
End Class
