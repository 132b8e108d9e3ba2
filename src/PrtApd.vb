' Collects a company code, a year, a month range, optional ranges and masks for Ycode and Ecode,
' an Eidos choice and up to three per-month lists of pay codes, then passes them to
' LbEktyp.PrtApd. Leave handlers look codes up in the Company, Ypo and Ergaz tables through the
' one shared recordset RstRslt, which each handler opens and closes itself, so its uses must not
' overlap. F3, F4 and the pick buttons open search or list windows and record the key in KeyPr.
' When the form is activated again, PrtApd_Activated reads the shared results (Gcode, ScrStr) that
' match KeyPr and fills the fields. Apod holds the numeric code lists that are sent out, and Apods
' shows the matching abbreviations; Mon_Leave, FixApd201606, PrtApd_Activated and PrtData rewrite
' both together. ApdSel, set outside this form, picks one of three modes, and F10, the first two
' toolbar buttons and the right-click menu all lead to PrtData.
Option Explicit On
Imports ADODB
Imports Microsoft.VisualBasic.Compatibility
Partial Public Class PrtApd
	''' <summary>
	''' One recordset reused by the lookups. Each use opens and closes it inside the same handler,
	''' and FormClosing sets it to Nothing, which is what the IsNothing guards test for.
	''' </summary>
	Dim RstRslt As New Recordset
	''' <summary>
	''' Last key seen by PrtApd_KeyDown. Epilbut_Click sets it to F4, a consumed pick sets it to -1
	''' and PrtData sets it to 0. Activated uses it to decide which search result to read.
	''' </summary>
	Dim KeyPr As Short
	''' <summary>
	''' Filled by CountCtrls at load and passed to Lbmodule for the Enter, Up and Down focus moves.
	''' </summary>
	Dim FldCnt As Short
	''' <summary>
	''' False while the Eidos list is dropped down, so Up and Down then act on the list instead of
	''' moving focus.
	''' </summary>
	Dim KeysEnable As Boolean
    ''' <summary>
    ''' A string of "0"/"1" flags, one per employee row in the order of the Epilbut_Click query. It
    ''' is copied from ScrStr on activation after F4, and PrtData turns it into a quoted code list.
    ''' </summary>
    Dim ErgEpil As String
	''' <summary>
	''' Three comma-separated code lists, one per month slot (Mon(0), Mon(0)+1, Mon(0)+2), passed as
	''' a whole to LbEktyp.PrtApd. Apods(i) shows the abbreviations for the same slot.
	''' </summary>
	Dim Apod(2) As String

	Private Sub BurnIt_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles BurnIt.CheckStateChanged
		' The message appears each time the box becomes checked; unchecking it shows nothing.
		If BurnIt.CheckState = System.Windows.Forms.CheckState.Checked Then ErrMess(116)
	End Sub
	
	Private Sub Etos_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Etos.Enter
		' Selects the whole text on entry so that typing replaces the value.
		Etos.SelectionStart = 0
		Etos.SelectionLength = Etos.MaxLength
	End Sub
	
	Private Sub Etos_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Etos.Leave
		' FixNumTxt runs first so the length test sees the cleaned text. Fewer than 4 characters,
		' such as "16", falls back to the year of Sdate.
		FixNumTxt(Etos)
		If Len(Trim(Etos.Text)) < 4 Then Etos.Text = CStr(Year(Sdate))
		' FixAll updates which month fields are enabled for the new year. FixApd201606 then runs
		' last so its special-period rule overrides the others.
		FixAll()
		FixApd201606()
	End Sub
	
	Private Sub HlpImg_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles HlpImg.Click
		HlpFlName = "ApdTypes"
		HlpScrName = "Κωδικοί Τύπων Αποδοχών ΑΠΔ"
		HelpShow.MdiParent = Main
		HelpShow.Show()
	End Sub
	
	Private Sub Mon_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Mon.Enter
        ' GetIndex maps the sender to its place in the Mon array. Indexes 0 and 1 hold the range,
        ' and 2 and 3 hold a sub-range inside it.
        Dim Index As Short = Mon.GetIndex(eventSender)
        Mon(Index).SelectionStart = 0
        Mon(Index).SelectionLength = Mon(Index).MaxLength
	End Sub
	
	Private Sub Mon_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Mon.Leave
        Dim Index As Short = Mon.GetIndex(eventSender)
        FixNumTxt(Mon(Index))
		' Editing either end of the range rebuilds the labels and the default code list of slot 0,
		' then copies the range into the sub-range.
		If Index < 2 Then
			If Val(Mon(0).Text) > 12 Then Mon(0).Text = "12"
			If PrtFree.CheckState = System.Windows.Forms.CheckState.Unchecked Then
				If Val(Etos.Text) >= 2015 Then Mon(1).Text = Mon(0).Text
				If Val(Mon(1).Text) = 0 Then Mon(1).Text = CStr(Val(Mon(0).Text) + 2)
				If Val(Mon(1).Text) - Val(Mon(0).Text) > 2 Or Val(Mon(1).Text) < Val(Mon(0).Text) Then Mon(1).Text = CStr(Val(Mon(0).Text) + 2)
			End If
			If Val(Mon(1).Text) > 12 Then Mon(1).Text = "12"
			Lbl(6).Text = "Αποδοχές " & CStr(Val(Mon(0).Text)) & "ου :"
			' Slot 0 gets the full default list on every range change, so an earlier pick for it
			' is discarded.
			Apod(0) = "0,1,2,3,6,8,12"
			Apods(0).Text = "ΤΑ,ΔΠ,ΔΧ,ΕΑ,ΑΛ,ΑΝ,ΑΣ"
			If PrtFree.CheckState = System.Windows.Forms.CheckState.Checked Then
				' Labels 7 and 8 only follow the start month when free months is checked;
				' otherwise they keep their old text.
				Lbl(7).Text = "Αποδοχές " & CStr((Val(Mon(0).Text) + 1)) & "ου :"
				Lbl(8).Text = "Αποδοχές " & CStr((Val(Mon(0).Text) + 2)) & "ου :"
				Apod(1) = "0,1,2,3,6,8,12"
				Apod(2) = "0,1,2,3,6,8,12"
				Apods(1).Text = "ΤΑ,ΔΠ,ΔΧ,ΕΑ,ΑΛ,ΑΝ,ΑΣ"
				Apods(2).Text = "ΤΑ,ΔΠ,ΔΧ,ΕΑ,ΑΛ,ΑΝ,ΑΣ"
			End If
            ' The sub-range is reset to the whole range each time index 0 or 1 changes.
            Mon(2).Text = Mon(0).Text
            Mon(3).Text = Mon(1).Text
		End If
		If Index > 1 Then
			' A sub-range end that falls outside the range snaps back: the start goes to Mon(0)
			' and the end to Mon(1). Example: with range 3..5, a Mon(2) of 7 becomes 3.
			If Val(Mon(2).Text) < Val(Mon(0).Text) Or Val(Mon(2).Text) > Val(Mon(1).Text) Then Mon(2).Text = Mon(0).Text
			If Val(Mon(3).Text) < Val(Mon(0).Text) Or Val(Mon(3).Text) > Val(Mon(1).Text) Then Mon(3).Text = Mon(1).Text
		End If
		' With free months, slot d is used only if month Mon(0)+d lies inside Mon(2)..Mon(3). An
		' unused slot is cleared and its pick button disabled, and a used slot that is empty gets
		' the defaults back. Example: Mon(0)=3, Mon(2)=4 and Mon(3)=5 clear slot 0 and keep slots
		' 1 and 2.
		If PrtFree.CheckState = System.Windows.Forms.CheckState.Checked Then
            Dim d As Byte
			For d = 0 To 2
				If Not (Val(Mon(0).Text) + d >= Val(Mon(2).Text) And Val(Mon(0).Text) + d <= Val(Mon(3).Text)) Then
					Apod(d) = ""
					Apods(d).Text = ""
					Find(d + 6).Enabled = False
				Else
					If Apods(d).Text = "" Then
                        Apod(d) = "0,1,2,3,6,8,12"
                        Apods(d).Text = "ΤΑ,ΔΠ,ΔΧ,ΕΑ,ΑΛ,ΑΝ,ΑΣ"
                    End If
                    Find(d + 6).Enabled = True
                End If
			Next 
		Else
            ' Without free months only slot 0 is sent, so slots 1 and 2 are emptied and their pick
            ' buttons switched off.
            Apod(1) = ""
            Apods(1).Text = ""
            Find(7).Enabled = False
            Apod(2) = ""
            Apods(2).Text = ""
            Find(8).Enabled = False
		End If
		FixApd201606()
	End Sub
	
	Private Sub PrtFree_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles PrtFree.CheckStateChanged
		' FixAll first sets which month fields are editable in the new mode. Running Mon_Leave on
		' Mon(0) then rebuilds the range and the slots to match.
		FixAll()
        Mon_Leave(Mon(0), New System.EventArgs())
	End Sub
	
	Private Sub Ycode_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ycode.Enter
        Dim Index As Short = Ycode.GetIndex(eventSender)
        ' Only index 2, the mask field, selects its text on entry; indexes 0 and 1 keep the caret
        ' where it was.
        If Index = 2 Then
            Ycode(2).SelectionStart = 0
            Ycode(2).SelectionLength = Ycode(2).MaxLength
        End If
	End Sub
	
	Private Sub Eidos_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Eidos.Leave
		KeysEnable = True
		' PrtAllEpid is enabled only for the third Eidos entry. When disabled it is also
		' unchecked, so a choice the user cannot see is not passed on by PrtData.
		PrtAllEpid.Enabled = Eidos.SelectedIndex = 2
		If Not PrtAllEpid.Enabled Then PrtAllEpid.CheckState = System.Windows.Forms.CheckState.Unchecked
		FixApd201606()
	End Sub
	
	Private Sub Eidos_DropDown(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Eidos.DropDown
		' PrtApd_KeyDown checks this flag and skips its Up/Down focus moves while the list is
		' open. Enter or leaving Eidos sets it back.
		KeysEnable = False
	End Sub
	
	Private Sub Keno_LostFocus()
		KeysEnable = True
	End Sub
	
	Private Sub Ccode_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ccode.Leave
		' After FormClosing, RstRslt is Nothing, so a Leave that fires while the form closes stops
		' here.
		If IsNothing(RstRslt) = True Then Exit Sub
		If Trim(Ccode.Text) = "" Then
			Cepon.Text = ""
		Else
			' Single quotes are doubled so the code fits inside the SQL literal. If the code is
			' unknown, both Ccode and Cepon are cleared.
			RstRslt.Open("Select Cepon From Company Where Ccode='" & Replace(Trim(Ccode.Text), "'", "''") & "'", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
			If RstRslt.RecordCount > 0 Then
				Cepon.Text = RstRslt.Fields(0).Value
			Else
				Ccode.Text = ""
				Cepon.Text = ""
			End If
			RstRslt.Close()
			' FixAll runs only after a lookup; clearing an empty code returns without it.
			FixAll()
		End If
	End Sub
	
	Private Sub Ycode_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ycode.Leave
		If IsNothing(RstRslt) = True Then Exit Sub
        Dim Index As Short = Ycode.GetIndex(eventSender)
        Dim SqlStr As String
        ' Indexes 0 and 1 are looked up in Ypo under the current Ccode, so they depend on the
        ' company being set first. Index 2 is a mask and is only padded.
        Select Case Index
            Case 0, 1
                If Trim(Ycode(Index).Text) = "" Then
                    Yaddr(Index).Text = ""
                    ' An empty code clears the description and leaves before FixAll.
                    Exit Sub
                End If
                SqlStr = "Select Yaddr From Ypo Where Ccode='" & Replace(Trim(Ccode.Text), "'", "''") & "' And Ycode='" & Replace(Trim(Ycode(Index).Text), "'", "''") & "'"
                RstRslt.Open(SqlStr, MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
                If RstRslt.RecordCount > 0 Then
                    Yaddr(Index).Text = RstRslt.Fields(0).Value
                Else
                    Ycode(Index).Text = ""
                    Yaddr(Index).Text = ""
                End If
                RstRslt.Close()
            Case 2
                Ycode(2).Text = Trim(Ycode(2).Text)
                ' The mask is padded with "*" to 4 characters, so "12" becomes "12**". On
                ' load it holds only MaxLength stars.
                Ycode(2).Text = Ycode(2).Text & New String("*"c, 4 - Len(Ycode(2).Text))
        End Select
		FixAll()
	End Sub
	
	Private Sub Ecode_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ecode.Enter
        Dim Index As Short = Ecode.GetIndex(eventSender)
        ' As with Ycode, only the mask field (index 2) selects its whole text on entry.
        If Index = 2 Then
            Ecode(2).SelectionStart = 0
            Ecode(2).SelectionLength = Ecode(2).MaxLength
        End If
	End Sub
	
	Private Sub Ecode_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ecode.Leave
		If IsNothing(RstRslt) = True Then Exit Sub
        Dim Index As Short = Ecode.GetIndex(eventSender)
        Dim SqlStr As String
        Select Case Index
            ' The lookup joins Eepon and Eonoma with one space into Eepon(Index). An unknown code
            ' clears both fields.
            Case 0, 1
                If Trim(Ecode(Index).Text) = "" Then
                    Eepon(Index).Text = ""
                    Exit Sub
                End If
                SqlStr = "Select Eepon,Eonoma From Ergaz Where Ccode='" & Replace(Trim(Ccode.Text), "'", "''") & "' And Ecode='" & Replace(Trim(Ecode(Index).Text), "'", "''") & "'"
                RstRslt.Open(SqlStr, MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
                If RstRslt.RecordCount > 0 Then
                    Eepon(Index).Text = Trim(RstRslt.Fields(0).Value) & " " & Trim(RstRslt.Fields(1).Value)
                Else
                    Ecode(Index).Text = ""
                    Eepon(Index).Text = ""
                End If
                RstRslt.Close()
            Case 2
                Ecode(2).Text = Trim(Ecode(2).Text)
                ' Pads the mask with "*" to 10 characters, so "05" becomes "05********".
                Ecode(2).Text = Ecode(2).Text & New String("*"c, 10 - Len(Ecode(2).Text))
        End Select
		FixAll()
    End Sub

    Private Sub PrtApd_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' CompSel is set False at load and True on close. RstRslt is released so that later Leave
        ' events exit early.
        CompSel = True
        RstRslt = Nothing
    End Sub
	
	Private Sub Exodos()
		Me.Close()
	End Sub
	
	Private Sub Find_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Find.Click
		' The fifth character of the sender's name is read as the array digit, so "Find7" gives 7.
		' 0 goes to Ccode, 2–3 to Ycode 0–1, 4–5 to Ecode 0–1 and 6–8 to Apods 0–2. Focus must
		' move first, because the F3 branch of KeyDown chooses its window from ActiveControl.
		Dim ob As Short = CShort(Mid(CStr(eventSender.name), 5, 1))
		If ob = 0 Then Ccode.Focus()
		If ob = 2 Or ob = 3 Then Ycode(ob - 2).Focus()
		If ob = 4 Or ob = 5 Then Ecode(ob - 4).Focus()
		If ob >= 6 Then Apods(ob - 6).Focus()
        ' The F3 call also stores F3 in KeyPr, so the next activation reads the search result
        ' back.
        PrtApd_KeyDown(Me, New System.Windows.Forms.KeyEventArgs(System.Windows.Forms.Keys.F3))
	End Sub
	
	Private Sub PrtApd_MouseUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Me.MouseUp
		' MouseButtons.Right is &H200000, which divides to 2 here; any other button leaves the
		' handler.
		Dim Button As Short = eventArgs.Button \ &H100000
		Dim X As Single = VB6.PixelsToTwipsX(eventArgs.X)
		Dim Y As Single = VB6.PixelsToTwipsY(eventArgs.Y)
        If Button <> 2 Then Exit Sub
		' The menu is offered only in mode 2.
		If ApdSel <> 2 Then Exit Sub
		PopStr = "Αρχείο ΑΠΔ|Ηλεκτρονική Υποβολή|Εξοδος|"
        LbPopUp.ShowDialog()
        ' PopSelected 0 means the menu was closed without a choice, and 3 is its third entry.
        ' Entries 1 and 2 go on to PrtData, which folds the choice into ApdSel.
        If PopSelected = 3 Or PopSelected = 0 Then Exit Sub
		PrtData()
	End Sub
	
	Private Sub PrtApd_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
		If Me.WindowState = System.Windows.Forms.FormWindowState.Minimized Then Exit Sub
		' After F4, ScrStr holds the selection flags from the employee list and is kept in ErgEpil
		' for PrtData.
		If KeyPr = System.Windows.Forms.Keys.F4 Then ErgEpil = ScrStr
		If KeyPr = System.Windows.Forms.Keys.F3 Then
			' The first five characters of the active control's name decide which shared result is
			' read.
			Select Case Microsoft.VisualBasic.Left(Me.ActiveControl.Name, 5)
				Case "Ccode"
					' Gcode(0) carries the chosen company. Ccode_Leave is called directly because
					' setting Text does not raise Leave.
					If Trim(Gcode(0)) <> "" Then
						Ccode.Text = Trim(Gcode(0))
                        Ccode_Leave(Ccode, New System.EventArgs())
                    End If
                    Etos.Focus()
                Case "Ycode"
                    Dim Index As Short = Ycode.GetIndex(CType(Me.ActiveControl, TextBox))
                    ' The first 10 characters of Gcode(5) are a company code and characters 11–14
                    ' the picked code. The pick is taken only if the company matches Ccode. Focus
                    ' then moves from index 0 to 1, or from 1 to the mask.
                    If Trim(Microsoft.VisualBasic.Left(Gcode(5), 10)) = Trim(Ccode.Text) Then
                        Ycode(Index).Text = Trim(Mid(Gcode(5), 11, 4))
                        Ycode_Leave(Ycode(Index), New System.EventArgs())
                        If Index = 0 Then Ycode(1).Focus() Else Ycode(2).Focus()
			        End If
                Case "Ecode"
                    Dim Index As Short = Ecode.GetIndex(CType(Me.ActiveControl, TextBox))
                    ' Same pattern as Ycode, but Gcode(11) carries a 10-character code after the
                    ' company.
                    If Trim(Microsoft.VisualBasic.Left(Gcode(11), 10)) = Trim(Ccode.Text) Then
                        Ecode(Index).Text = Trim(Mid(Gcode(11), 11, 10))
                        Ecode_Leave(Ecode(Index), New System.EventArgs())
                        If Index = 0 Then Ecode(1).Focus() Else Ecode(2).Focus()
			        End If
                Case "Apods"
                    ' ScrStr has one character per row of the list opened by F3, with "1" marking
                    ' a chosen row. Positions 1–7 map in order to codes 0,1,2,3,6,8,9 and the
                    ' matching abbreviations. An empty ScrStr leaves the old pick in place.
                    Dim Index As Short = Apods.GetIndex(CType(Me.ActiveControl, TextBox))
                    If ScrStr = "" Then Exit Sub
                    Apod(Index) = ""
                    Apods(Index).Text = ""
                    ' Each chosen code is added with a trailing comma, which is cut off below.
                    ' Example: "1010000" gives Apod "0,2" and the text "ΤΑ,ΔΧ".
                    For Dummy As Byte = 1 To Len(ScrStr)
                        If Mid(ScrStr, Dummy, 1) = "1" Then
                            Select Case Dummy
                                Case 1
                                    Apod(Index) = Apod(Index) & "0,"
                                    Apods(Index).Text = Apods(Index).Text & "ΤΑ,"
                                Case 2
                                    Apod(Index) = Apod(Index) & "1,"
                                    Apods(Index).Text = Apods(Index).Text & "ΔΠ,"
                                Case 3
                                    Apod(Index) = Apod(Index) & "2,"
                                    Apods(Index).Text = Apods(Index).Text & "ΔΧ,"
                                Case 4
                                    Apod(Index) = Apod(Index) & "3,"
                                    Apods(Index).Text = Apods(Index).Text & "ΕΑ,"
                                Case 5
                                    Apod(Index) = Apod(Index) & "6,"
                                    Apods(Index).Text = Apods(Index).Text & "ΑΛ,"
                                Case 6
                                    Apod(Index) = Apod(Index) & "8,"
                                    Apods(Index).Text = Apods(Index).Text & "ΑΝ,"
                                Case 7
                                    Apod(Index) = Apod(Index) & "9,"
                                    Apods(Index).Text = Apods(Index).Text & "ΑΣ,"
                            End Select
                        End If
                    Next
                    ' The trailing comma is removed only when something was chosen; if no position
                    ' is "1", both stay empty.
                    If Not Apods(Index).Text = "" Then
                        Apod(Index) = Microsoft.VisualBasic.Left(Apod(Index), Len(Apod(Index)) - 1)
                        Apods(Index).Text = Microsoft.VisualBasic.Left(Apods(Index).Text, Len(Apods(Index).Text) - 1)
                    End If
                    ' Clearing ScrStr stops a later activation from applying the same pick again.
                    ScrStr = ""
            End Select
            KeyPr = -1 ' The pick is taken once, not again at a later activation.
        End If
		' KeyPr 0, set at load and by PrtData, sends focus to Ccode.
		If KeyPr = 0 Then Ccode.Focus()
	End Sub
	
	Private Sub ForAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
		' Attached to every control at load. A click activates the form, except for the Find
		' buttons and any Button.
		If Microsoft.VisualBasic.Left(CStr(sender.Name), 4) = "Find" Then Exit Sub
		If TypeOf sender Is System.Windows.Forms.Button Then Exit Sub
		Me.Activate()
	End Sub
	
	Private Sub Frm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Click
		Me.Activate()
	End Sub
	
	Private Sub PrtApd_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Load
		Dim AllCtrls As New List(Of Control)
		' GetNextControl walks the controls in tab order, including nested ones, until it returns
		' Nothing.
		Dim Ctrl As Control = Me.GetNextControl(Me, True)
		AllCtrls.Add(Ctrl)
		Do While Not Ctrl Is Nothing
			Ctrl = Me.GetNextControl(Ctrl, True)
			If Not Ctrl Is Nothing Then AllCtrls.Add(Ctrl)
		Loop
		For Each Ctrl In AllCtrls
            AddHandler Ctrl.Click, AddressOf ForAll_Click
		Next
		Me.Top = VB6.TwipsToPixelsY(150)
		Me.Left = VB6.TwipsToPixelsX(160)
		' Starting with KeyPr 0 makes the first activation focus Ccode.
		KeyPr = 0
		CompSel = False
		KeysEnable = True
		' Mode 0 shows the help icon, mode 1 shows PrtAll, and mode 2 or higher shows the second
		' toolbar item and loads the other image set.
		Tools.Items(1).Visible = ApdSel >= 2
		HlpImg.Visible = ApdSel = 0
		PrtAll.Visible = ApdSel = 1
		PrtAllEpid.Enabled = False
		If ApdSel = 2 Then
			LoadPrtImages(Me, 1, ImgLst, Tools)
		Else
			LoadPrtImages(Me, 0, ImgLst, Tools)
		End If
		FixColors(Me)
		Warn1.BackColor = System.Drawing.ColorTranslator.FromOle(&H80FFFF)
		Warn2.BackColor = System.Drawing.ColorTranslator.FromOle(&H80FFFF)
		' CountCtrls fills FldCnt for the Enter, Up and Down navigation.
		CountCtrls(Me, FldCnt)
		Warn1.Height = 36
		Warn2.Height = 36
		Select Case ApdSel
			Case 0 : Me.Text = "Εκτύπωση " & Me.Text
			Case 1 : Me.Text = "Συνοδευτικό " & Me.Text
			Case 2 : Me.Text = "Μεταφορά " & Me.Text : DuplexPrt.Visible = False
		End Select
		' Defaults to the year and month of Sdate as a one-month range, with all three slots given
		' the full code list.
		Eidos.SelectedIndex = 0
		Etos.Text = CStr(Year(Sdate))
        Mon(0).Text = Month(Sdate)
        Mon(1).Text = Month(Sdate)
        Mon(2).Text = Mon(0).Text
		Mon(3).Text = Mon(1).Text
		Lbl(6).Text = "Αποδοχές " & CStr(Val(Mon(0).Text)) & "ου :"
		Lbl(7).Text = "Αποδοχές " & CStr((Val(Mon(0).Text) + 1)) & "ου :"
		Lbl(8).Text = "Αποδοχές " & CStr((Val(Mon(0).Text) + 2)) & "ου :"
		Apod(0) = "0,1,2,3,6,8,12"
		Apod(1) = "0,1,2,3,6,8,12"
		Apod(2) = "0,1,2,3,6,8,12"
		Apods(0).Text = "ΤΑ,ΔΠ,ΔΧ,ΕΑ,ΑΛ,ΑΝ,ΑΣ"
		Apods(1).Text = "ΤΑ,ΔΠ,ΔΧ,ΕΑ,ΑΛ,ΑΝ,ΑΣ"
		Apods(2).Text = "ΤΑ,ΔΠ,ΔΧ,ΕΑ,ΑΛ,ΑΝ,ΑΣ"
		' Running Mon_Leave on index 1 applies the range rules to these defaults and, with free
		' months off, empties slots 1 and 2.
		Mon_Leave(Mon(1), New System.EventArgs())
		' The masks start as all "*" for their full MaxLength.
		Ycode(2).Text = New String("*"c, Ycode(2).MaxLength)
		Ecode(2).Text = New String("*"c, Ecode(2).MaxLength)
		' A company already chosen elsewhere (Scomp) is filled in and looked up as if it had been
		' typed.
		If Scomp <> "" Then
			Ccode.Text = Scomp
            Ccode_Leave(Ccode, New System.EventArgs())
		End If
		FixAll()
		If ApdSel <= 1 Then
			' In modes 0 and 1, Warn2 is hidden and the form shrinks by its height plus 45 twips,
			' with the size worked out in twips and converted back.
			Me.Height = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Me.Height) - VB6.PixelsToTwipsY(Warn2.Height) - 45)
			Warn2.Visible = False
		End If
	End Sub
	
	Private Sub PrtApd_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        ' KeyData divided by &H10000 leaves the Shift, Ctrl and Alt bits, so only keys pressed
        ' with no modifier are handled.
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        If Shift = 0 Then
            Select Case KeyCode
                Case System.Windows.Forms.Keys.Enter
                    ' Enter always moves focus forward and switches the arrow moves back on.
                    Lbmodule.KeyDown(Me, FldCnt, Me.ActiveControl.TabIndex)
                    ' Setting KeyCode to 0 stores 0 in KeyPr, so a navigation key is not mistaken
                    ' for a search request at the next activation.
                    KeyCode = 0
                    KeysEnable = True
                Case System.Windows.Forms.Keys.Up
                    If KeysEnable Then
                        Lbmodule.KeyUp(Me, FldCnt, Me.ActiveControl.TabIndex)
                        KeyCode = 0
                    End If
                Case System.Windows.Forms.Keys.Down
                    If KeysEnable Then
                        Lbmodule.KeyDown(Me, FldCnt, Me.ActiveControl.TabIndex)
                        KeyCode = 0
                    End If
                Case System.Windows.Forms.Keys.Escape
                    Call Exodos()
                Case System.Windows.Forms.Keys.F1
                    If HlpImg.Visible Then HlpImg_Click(HlpImg, New System.EventArgs())
                Case System.Windows.Forms.Keys.F3
                    ' F3 opens the search window for the active field; the masks (index 2) have
                    ' none. The window leaves its result in shared values, which Activated reads
                    ' because KeyPr ends up as F3.
                    Select Case Microsoft.VisualBasic.Left(Me.ActiveControl.Name, 5)
                        Case "Ccode"
                            LbCompSrch.MdiParent = Main
                            LbCompSrch.Show()
                        Case "Ycode"
                            If Ycode.GetIndex(CType(Me.ActiveControl, TextBox)) < 2 Then
                                YpoSrch.MdiParent = Main
                                YpoSrch.Show()
                            End If
                        Case "Ecode"
                            If Ecode.GetIndex(CType(Me.ActiveControl, TextBox)) < 2 Then
                                ErgSrch.MdiParent = Main
                                ErgSrch.Show()
                            End If
                        Case "Apods"
                            Dim Index As Short = Apods.GetIndex(CType(Me.ActiveControl, TextBox))
                            ' A slot can be picked only while its Find button is enabled, that is,
                            ' while the slot is in use. The seven names follow the positions
                            ' decoded in Activated.
                            If Find(Index + 6).Enabled = True Then
                                Dim KSt As String = "Τακτικές|Δώρο Πάσχα|Δώρο Χριστ/νων|Επίδομα Αδειας|Αδεια Ληφθείσα|Αναδρομικά|Ασθένεια|"
                                Lbscroll.MdiParent = Main
                                Lbscroll.Show()
                                ' Centers the list inside the main window's client area.
                                Dim Lf As Short = ((MainClWid - Lbscroll.Width) / 2)
                                Dim Tp As Short = ((MainClHei - Lbscroll.Height) / 2)
                                Lbscroll.InitScroll(Lf, Tp, "Επιλογή Κινήσεων", KSt, True)
                            End If
                    End Select
                Case System.Windows.Forms.Keys.F6
                    If Epilbut.Enabled = True Then Epilbut_Click(Epilbut, New System.EventArgs())
                Case System.Windows.Forms.Keys.F10
                    eventArgs.Handled = True
                    ' In mode 2 the user first picks the output from the menu; cancelling or
                    ' choosing the third entry stops before PrtData.
                    If ApdSel = 2 Then
                        PopStr = "Αρχείο ΑΠΔ|Ηλεκτρονική Υποβολή|Εξοδος|"
                        LbPopUp.ShowDialog()
                        If PopSelected = 3 Or PopSelected = 0 Then Exit Sub
                    End If
                    Call PrtData()
                    KeyCode = 0
            End Select
        End If
		' Keeps the last key, or 0 for keys handled above; Activated reads it.
		KeyPr = KeyCode
	End Sub
	
	Private Sub PrtData()
        ' These local arrays have the same names as the controls, so the controls are reached
        ' through Me.
        Dim Ycode(2) As String
        Dim Ecode(2) As String
        Dim EpilSt As String
        Dim Dummy As Integer
        Dim IsThere As Boolean
        Dim Emf As Byte
        Dim Num As Byte
        KeyPr = 0
        Emf = 0
        ' A range wider than three months without free months stops with ErrMess(11) before
        ' anything is sent.
        If Val(Mon(1).Text) - Val(Mon(0).Text) > 2 And PrtFree.CheckState = System.Windows.Forms.CheckState.Unchecked Then ErrMess(11) : Exit Sub
        Ycode(0) = Me.Ycode(0).Text
        Ycode(1) = Me.Ycode(1).Text
        Ycode(2) = Me.Ycode(2).Text
        Ecode(0) = Me.Ecode(0).Text
        Ecode(1) = Me.Ecode(1).Text
        Ecode(2) = Me.Ecode(2).Text
        IsThere = False
        ' From 12/2015 on, some start months ask a question. For months 4 and 12, answering No
        ' (the default button) sets IsThere and removes code 1 or 2 from slot 0, while Yes adds
        ' the code if it is missing. For months 5 and 1, IsThere is simply the Yes answer. IsThere
        ' is passed on to LbEktyp.
        If Val(Etos.Text) >= 2016 Or (Val(Etos.Text) = 2015 And Val(Mon(0).Text) = 12) Then
            If Val(Mon(0).Text) = 4 Then
                IsThere = MsgBox("Να συμπεριληφθούν οι αποδοχές του Δώρου Πάσχα στην ΑΠΔ;", MsgBoxStyle.Information + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "ΠΡΟΣΟΧΗ") = MsgBoxResult.No
                If IsThere Then
                    If Me.Apod(0) = "1" Then Me.Apod(0) = ""
                    Num = InStr(1, Me.Apod(0), ",1")
                    ' The two characters of the found ",1" are cut out. Example: in
                    ' "0,1,2,3,6,8,12", Num is 2, so "0" joined to ",2,3,6,8,12" gives
                    ' "0,2,3,6,8,12".
                    If Num <> 0 Then Me.Apod(0) = Microsoft.VisualBasic.Left(Me.Apod(0), Num - 1) & Microsoft.VisualBasic.Right(Me.Apod(0), Len(Me.Apod(0)) - Num - 1)
                Else
                    If Me.Apod(0) <> "1" Then
                        Num = InStr(1, Me.Apod(0), ",1")
                        ' The code is appended only if ",1" is absent, and a list that is exactly
                        ' "1" is left as it is.
                        If Num = 0 Then Me.Apod(0) = Me.Apod(0) & ",1"
                    End If
                End If
            End If
            If Val(Mon(0).Text) = 5 Then
                IsThere = MsgBox("Να μεταφερθούν οι αποδοχές του Δώρου Πάσχα στην ΑΠΔ;", MsgBoxStyle.Information + MsgBoxStyle.YesNo, "ΠΡΟΣΟΧΗ") = MsgBoxResult.Yes
            End If
            If Val(Mon(0).Text) = 12 Then
                IsThere = MsgBox("Να συμπεριληφθούν οι αποδοχές του Δώρου Χριστουγέννων στην ΑΠΔ;", MsgBoxStyle.Information + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "ΠΡΟΣΟΧΗ") = MsgBoxResult.No
                If IsThere Then
                    ' Emf is still 0 here, so this edits slot 0, using the same removal as for
                    ' code 1.
                    If Me.Apod(Emf) = "2" Then Me.Apod(Emf) = ""
                    Num = InStr(1, Me.Apod(Emf), ",2")
                    If Num <> 0 Then Me.Apod(Emf) = Microsoft.VisualBasic.Left(Me.Apod(Emf), Num - 1) & Microsoft.VisualBasic.Right(Me.Apod(Emf), Len(Me.Apod(Emf)) - Num - 1)
                Else
                    Num = InStr(1, Me.Apod(Emf), ",2")
                    If Num = 0 Then Me.Apod(Emf) = Me.Apod(Emf) & ",2"
                End If
            End If
            If Val(Mon(0).Text) = 1 Then
                IsThere = MsgBox("Να μεταφερθούν οι αποδοχές του Δώρου Χριστουγέννων στην ΑΠΔ;", MsgBoxStyle.Information + MsgBoxStyle.YesNo, "ΠΡΟΣΟΧΗ") = MsgBoxResult.Yes
            End If
        End If
        If Trim(ErgEpil) <> "" Then
            ' The employee query must match Epilbut_Click in filter and order, so that flag
            ' position n in ErgEpil refers to row n.
            Dim Sql As String = "Select Ecode From Ergaz Where Ergaz.EypalOrom<=5 And Ccode='" & Replace(Trim(Ccode.Text), "'", "''") & "' Order By Ergaz.Eepon"
            RstRslt.Open(Sql, MisCon, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockReadOnly)
            If RstRslt.RecordCount > 0 Then
                RstRslt.MoveFirst()
                Dummy = 1
                Do
                    ' Each flagged code is quoted and padded with spaces to 10 characters, and the
                    ' results are joined by commas. Example: flags "101" with codes A, B and C
                    ' give 'A         ','C         '.
                    If Mid(ErgEpil, Dummy, 1) = "1" Then EpilSt = EpilSt & "'" & RstRslt.Fields(0).Value & New String(Chr(32), 10 - Len(RstRslt.Fields(0).Value)) & "',"
                    RstRslt.MoveNext()
                    Dummy = Dummy + 1
                Loop Until RstRslt.EOF = True
            End If
            RstRslt.Close()
            If Len(EpilSt) > 0 Then EpilSt = Microsoft.VisualBasic.Left(EpilSt, Len(EpilSt) - 1)
        End If
        If ApdSel = 2 Then ApdSel = (ApdSel + PopSelected) - 1
        ' For 2020–2022, codes are appended to each slot: 11 when "2," is present, 9 when "0," is
        ' present, and 10 when code 1 appears as ",1," or alone (in 2020 only when the start month
        ' is 7). Example: "0,1,2,3,6,8,12" in 2021 becomes "0,1,2,3,6,8,12,11,9,10".
        If Val(Etos.Text) = 2020 Or Val(Etos.Text) = 2021 Or Val(Etos.Text) = 2022 Then
            For Emf = 0 To 2
                Num = InStr(1, Me.Apod(Emf), "2,")
                If Num <> 0 Then Me.Apod(Emf) = Me.Apod(Emf) & ",11"
                Num = InStr(1, Me.Apod(Emf), "0,")
                If Num <> 0 Then Me.Apod(Emf) = Me.Apod(Emf) & ",9"
                Num = InStr(1, Me.Apod(Emf), ",1,")
                If Num <> 0 Or Me.Apod(Emf) = "1" Then
                    If Val(Etos.Text) = 2020 And Val(Mon(0).Text) = 7 Then Me.Apod(Emf) = Me.Apod(Emf) & ",10"
                    If Val(Etos.Text) = 2021 Or Val(Etos.Text) = 2022 Then Me.Apod(Emf) = Me.Apod(Emf) & ",10"
                End If
            Next
        End If
        ' Check states are turned into Booleans, and the duplex state is passed plus one.
        Call LbEktyp.PrtApd(Trim(Ccode.Text), Ecode(0), Ecode(1), Ecode(2), Ycode(0), Ycode(1), Ycode(2), CShort(Val(Etos.Text)), CByte(Val(Mon(0).Text)), CByte(Val(Mon(1).Text)), CShort(Eidos.SelectedIndex), Apod, (PrtAll.CheckState = System.Windows.Forms.CheckState.Checked), EpilSt, DuplexPrt.CheckState + 1, (PrtAllEpid.CheckState = System.Windows.Forms.CheckState.Checked), 0, (BurnIt.CheckState = System.Windows.Forms.CheckState.Checked), IsThere, (PrtFree.CheckState = System.Windows.Forms.CheckState.Checked), (PrtEidSkop.CheckState = CheckState.Checked), (PrtTeka.CheckState = CheckState.Checked))
        If ApdSel = 3 Then ApdSel = 2
		ScrStr = ""
		ErgEpil = ""
		' After the call, slot 0 and, in free months, slots 1 and 2 get the default lists back, so
		' the gift-pay and year edits above do not carry over to the next run.
		Apod(0) = "0,1,2,3,6,8,12"
		If PrtFree.CheckState = System.Windows.Forms.CheckState.Checked Then
			Apod(1) = "0,1,2,3,6,8,12"
			Apod(2) = "0,1,2,3,6,8,12"
		End If
		Apods(0).Text = "ΤΑ,ΔΠ,ΔΧ,ΕΑ,ΑΛ,ΑΝ,ΑΣ"
		If PrtFree.CheckState = System.Windows.Forms.CheckState.Checked Then
			Apods(1).Text = "ΤΑ,ΔΠ,ΔΧ,ΕΑ,ΑΛ,ΑΝ,ΑΣ"
			Apods(2).Text = "ΤΑ,ΔΠ,ΔΧ,ΕΑ,ΑΛ,ΑΝ,ΑΣ"
		End If
	End Sub
	
	Private Sub Tools_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button3.Click, Button2.Click, Button1.Click
        Dim Item As ToolStripItem = eventSender
        Select Case Item.Owner.Items.IndexOf(Item)
			Case 0, 1
				' Toolbar items 0 and 1 set PopSelected to 1 or 2, the same values as the menu
				' choices, before calling PrtData; item 2 closes the form.
				PopSelected = CShort(Item.Owner.Items.IndexOf(Item) + 1)
				PrtData()
			Case 2
				Exodos()
		End Select
	End Sub
	
	Private Sub FixAll()
		DuplexPrt.Enabled = 1 Or (ApdSel = 1 And 1)
		If Not DuplexPrt.Enabled Then DuplexPrt.CheckState = System.Windows.Forms.CheckState.Unchecked
		' The second month field, the sub-range end and the pick buttons of slots 1 and 2 are
		' enabled only for years up to 2014 or when free months is checked.
		Mon(1).Enabled = Val(Etos.Text) <= 2014 Or PrtFree.CheckState = System.Windows.Forms.CheckState.Checked
		Mon(3).Enabled = Val(Etos.Text) <= 2014 Or PrtFree.CheckState = System.Windows.Forms.CheckState.Checked
		Find(7).Enabled = Val(Etos.Text) <= 2014 Or PrtFree.CheckState = System.Windows.Forms.CheckState.Checked
		Find(8).Enabled = Val(Etos.Text) <= 2014 Or PrtFree.CheckState = System.Windows.Forms.CheckState.Checked
	End Sub
	
	Private Sub Epilbut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Epilbut.Click
		Dim x As Short
        Dim y As Short
        Dim scrollstr As String = ""
		ErgEpil = ""
        Dim str As String = "Select Eepon,Eonoma,Ecode From Ergaz Where Ergaz.EypalOrom<=5 And Ccode='" & Replace(Trim(Ccode.Text), "'", "''") & "' Order By Ergaz.Eepon"
        RstRslt.Open(str, MisCon, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockReadOnly)
		If RstRslt.RecordCount > 0 Then
			RstRslt.MoveFirst()
			Do 
				scrollstr = scrollstr & Trim(RstRslt.Fields(2).Value) & " " & Trim(RstRslt.Fields(0).Value) & " " & Trim(RstRslt.Fields(1).Value) & "|"
				RstRslt.MoveNext()
			Loop Until RstRslt.EOF = True
		End If
		RstRslt.Close()
		If scrollstr <> "" Then
			Lbscroll.MdiParent = Main
			Lbscroll.Show()
			x = ((MainClWid - Lbscroll.Width) / 2)
			y = ((MainClHei - Lbscroll.Height) / 2)
			Lbscroll.InitScroll(x, y, "Επιλογή Εργαζομένων", scrollstr, True)
		End If
		KeyPr = System.Windows.Forms.Keys.F4
	End Sub
	
	''' <summary>
	''' Runs on leaving the year, the month and the declaration type, so it applies whichever is
	''' edited last. The declaration of 6/2016 narrows slot 0 to code 8 and turns off free months;
	''' any other one leaves free months on.
	''' </summary>
	Private Sub FixApd201606()
		If Not (Eidos.SelectedIndex = 2 And Val(Etos.Text) = 2016 And Val(Mon(0).Text) = 6) Then PrtFree.Enabled = True : Exit Sub
		Apod(0) = "8"
		Apods(0).Text = "ΑΝ"
		Apod(1) = ""
		Apods(1).Text = ""
		Apod(2) = ""
		Apods(2).Text = ""
		' PrtAllEpid is also turned off, overriding the enabling done by Eidos_Leave for this
		' period.
		PrtAllEpid.Enabled = False
		PrtAllEpid.CheckState = System.Windows.Forms.CheckState.Unchecked
		PrtFree.Enabled = False
		PrtFree.CheckState = System.Windows.Forms.CheckState.Unchecked
	End Sub
	
	Private Sub CheckErg_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CheckErg.Click
		' Lists employees of the company whose records for the chosen year and month are missing
		' in KinsApd, and shows their names with the missing kind.
		Dim ApdTypes As New Recordset
		Dim TamTyp As New Recordset
        Dim Rslts(1) As Recordset
		Dim SqlStr As String
		Dim scrollstr As String
        Dim isall As Boolean
        Dim ApdTypesEr As Byte
        Dim PayKsa(9) As String
        Dim PayFr(9) As String
        Dim PayTo(9) As String
        Dim IsAllDates As Boolean
		' The array only gives indexed names to the two recordsets: 0 walks the employees, and 1
		' is opened and closed for each lookup.
		Rslts = New Recordset() {ApdTypes, TamTyp}
		scrollstr = ""
        ' The year and the zero-padded month form a yyyymm string, so 2016 and "3" give "201603".
        ' An employee is kept if some ErgDates row has a blank Dapol or a Dapol whose first six
        ' characters are at or after it.
        SqlStr = "Select Ccode,Ecode,Eepon,Eonoma,EtamCod From Ergaz Where Eoikodom=0 And Eapd=1 And Exists (Select Dapol From ErgDates Where ErgDates.Ccode=Ergaz.Ccode And ErgDates.Ecode=Ergaz.Ecode And (Rtrim(Dapol)='' Or Left(Dapol,6)>='" & Etos.Text & IIf(Val(Mon(0).Text) <= 9, "0" & Trim(Mon(0).Text), Mon(0).Text) & "')) And " & "Ccode='" & Replace(Trim(Ccode.Text), "'", "''") & "'"
		SqlStr = SqlStr & " Order By Eepon"
		Rslts(0).Open(SqlStr, MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
		If Rslts(0).RecordCount > 0 Then
			Rslts(0).MoveFirst()
			Do 
                isall = False
                ' PayKsa(0) and PayFr(0) are compared as yyyymm prefixes. The employee passes if
                ' PayKsa(0) is set and not after the chosen month, and PayFr(0) is empty or not
                ' before it. Example: for 2016/3, "201512…" passes but a PayFr(0) of "201602…"
                ' fails.
                If CheckErgEnerg(Rslts(0).Fields(0).Value, Rslts(0).Fields(1).Value, CShort(Val(Etos.Text)), CByte(Val(Mon(0).Text))) Then
                    LoadMoreDates(Rslts(0).Fields(0).Value, Rslts(0).Fields(1).Value, CShort(Val(Etos.Text)), CByte(Val(Mon(0).Text)), PayKsa, PayFr, PayTo, IsAllDates)
                    If Trim(PayKsa(0)) <> "" And (Val(Microsoft.VisualBasic.Left(PayKsa(0), 4)) < Val(Etos.Text) Or (Val(Microsoft.VisualBasic.Left(PayKsa(0), 4)) = Val(Etos.Text) And Val(Mid(PayKsa(0), 5, 2)) <= Val(Mon(0).Text))) And (PayFr(0) = "" Or (PayFr(0) <> "" And (Val(Microsoft.VisualBasic.Left(PayFr(0), 4)) > Val(Etos.Text) Or (Val(Microsoft.VisualBasic.Left(PayFr(0), 4)) = Val(Etos.Text) And Val(Mid(PayFr(0), 5, 2)) >= Val(Mon(0).Text))))) Then
                        ' EtamCod is read as 13 blocks of 4 characters. Each non-blank block is
                        ' looked up in Tam, and a Ttameio of "0001" sets isall and ends the loop.
                        For ApdTypesEr = 0 To 12
                            If Trim(Mid(Rslts(0).Fields(4).Value, ApdTypesEr * 4 + 1, 4)) <> "" Then
                                Rslts(1).Open("Select Ttameio From Tam Where Tcode='" & Mid(Rslts(0).Fields(4).Value, ApdTypesEr * 4 + 1, 4) & "'", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
                                If Rslts(1).RecordCount > 0 Then
                                    If Rslts(1).Fields(0).Value = "0001" Then isall = True
                                End If
                                Rslts(1).Close()
                                If isall = True Then Exit For
                            End If
                        Next
                    End If
                End If
                ' A matching employee is listed if no KinsApd row of type 0 or 6 exists for the
                ' month. Month 5 also checks type 1 in month 4, and month 1 checks type 2 in
                ' December of the previous year.
                If isall = True Then
                    Rslts(1).Open("Select * From KinsApd Where Ccode='" & Rslts(0).Fields(0).Value & "' And Ecode='" & Rslts(0).Fields(1).Value & "' And Aetos=" & Etos.Text & " And Amonth=" & Trim(Mon(0).Text) & " And Aapodtype In (0,6)", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
                    If Rslts(1).RecordCount <= 0 Then scrollstr = scrollstr & Trim(Rslts(0).Fields(2).Value) & " " & Trim(Rslts(0).Fields(3).Value) & " Τακτικές" & vbCrLf
                    Rslts(1).Close()
                    If Val(Mon(0).Text) = 5 Then
                        Rslts(1).Open("Select * From KinsApd Where Ccode='" & Rslts(0).Fields(0).Value & "' And Ecode='" & Rslts(0).Fields(1).Value & "' And Aetos=" & Etos.Text & " And Amonth=" & CStr(Val(Mon(0).Text) - 1) & " And Aapodtype=1", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
                        If Rslts(1).RecordCount <= 0 Then scrollstr = scrollstr & Trim(Rslts(0).Fields(2).Value) & " " & Trim(Rslts(0).Fields(3).Value) & " Δ.Π." & vbCrLf
                        Rslts(1).Close()
                    End If
                    If Val(Mon(0).Text) = 1 Then
                        Rslts(1).Open("Select * From KinsApd Where Ccode='" & Rslts(0).Fields(0).Value & "' And Ecode='" & Rslts(0).Fields(1).Value & "' And Aetos=" & CStr(Val(Etos.Text) - 1) & " And Amonth=12 And Aapodtype=2", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
                        If Rslts(1).RecordCount <= 0 Then scrollstr = scrollstr & Trim(Rslts(0).Fields(2).Value) & " " & Trim(Rslts(0).Fields(3).Value) & " ΔΧ" & vbCrLf
                        Rslts(1).Close()
                    End If
                End If
                Rslts(0).MoveNext()
            Loop Until Rslts(0).EOF = True
		End If
		' ErrMess(18) is shown when no employee is missing anything.
		If scrollstr <> "" Then
			Call MsgBox(scrollstr, MsgBoxStyle.Critical, "Εργαζόμενοι χωρίς κινήσεις ΑΠΔ")
		Else
			Call ErrMess(18)
		End If
		' Rslts(1) is closed after each of its uses, so only the employee recordset is closed
		' here.
		Rslts(0).Close()
        Rslts(0) = Nothing
	End Sub

End Class
