' Edits one company's account mapping, stored as one row in Logs and an optional Lexodo value in
' Logs1, both keyed by Ccode from Gcode(0). Load reads both tables through a left join into the
' shared AdoRslt, fills the controls through LoadData and sets ErgNo to choose between insert and
' update on save. SaveBut_Click packs each control array into fixed-width strings and writes them
' back. Each tab page owns a range of TabIndex values, and FindTab and
' LogsTab_SelectedIndexChanged keep page and focus in step. F3 opens a search form, and when the
' form is activated again with KeyPr still holding F3, the code picked there is copied into the
' focused field.
Imports VB = Microsoft.VisualBasic

Partial Class LogsDt
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Entries 0 to 10 are used: CopyBut_Click fills them as defaults, and SaveBut_Click packs each
    ''' one into a 16-character slot of LogStr(12).
    ''' </summary>
    Public WithEvents LypaLogs1 As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    ''' <summary>
    ''' Entries 0 to 10 are packed by SaveBut_Click into 16-character slots of LogStr(13).
    ''' </summary>
    Public WithEvents LypaLogs2 As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray

	''' <summary>
	''' Doubles every single quote so the value can sit inside a quoted SQL literal, e.g. ab'c
	''' becomes ab''c; every statement built in this form passes its values through here.
	''' </summary>
	Private Function SqlText(ByVal Value As String) As String
		Return Replace(Value, "'", "''")
	End Function
	
	Private Sub CopyBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CopyBut.Click
		
		' Only the first entry of each block is checked, so a form with just later entries filled
		' is overwritten without asking.
		If Trim(LhmLogs1(0).Text) <> "" Or Trim(LypaLogs1(0).Text) <> "" Then
			If MsgBox("Υπάρχουν ΗΔΗ καταχωρημένοι λογαριασμοί!" & vbCrLf & "Να αντικατασταθούν;", MsgBoxStyle.Information + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "ΠΡΟΣΟΧΗ") = MsgBoxResult.No Then Exit Sub 
		End If
		
		' The stored mapping of company code WELBEREX is used as the template. The defaults below
		' apply only when that company has no row.
		AdoRslt.Open("Select Logs.*,Logs1.Lexodo From Logs Left Outer Join Logs1 On Logs.Ccode=Logs1.Ccode Where Logs.Ccode='WELBEREX'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
		
		' RecordCount is usable because of the keyset cursor. LoadData works on the open AdoRslt,
		' so it has to run before the Close below.
		If AdoRslt.RecordCount > 0 Then
			LoadData
		Else
			' Eleven entries per array, matching the 0 to 10 range that SaveBut_Click packs for
			' these four arrays.
			LhmLogs1(0).Text = "600100"
			LhmLogs1(1).Text = "600103"
			LhmLogs1(2).Text = "600107"
			LhmLogs1(3).Text = "600108"
			LhmLogs1(4).Text = "600501"
			LhmLogs1(5).Text = "600106"
			LhmLogs1(6).Text = "600108"
			LhmLogs1(7).Text = "600104"
			LhmLogs1(8).Text = "600102"
			LhmLogs1(9).Text = "600105"
			LhmLogs1(10).Text = "600110"
			
			LhmLogs2(0).Text = "600400"
			LhmLogs2(1).Text = "600402"
			LhmLogs2(2).Text = "600401"
			LhmLogs2(3).Text = "600404"
			LhmLogs2(4).Text = "540302"
			LhmLogs2(5).Text = "540300"
			LhmLogs2(6).Text = "330000"
			LhmLogs2(7).Text = "330200"
			LhmLogs2(8).Text = "530000"
			' Left blank; on save it becomes 16 spaces in its slot.
			LhmLogs2(9).Text = ""
			LhmLogs2(10).Text = "540400"
			
			LypaLogs1(0).Text = "600000"
			LypaLogs1(1).Text = "600003"
			LypaLogs1(2).Text = "600007"
			LypaLogs1(3).Text = "600008"
			LypaLogs1(4).Text = "600500"
			LypaLogs1(5).Text = "600006"
			LypaLogs1(6).Text = "600008"
			LypaLogs1(7).Text = "600004"
			LypaLogs1(8).Text = "600002"
			LypaLogs1(9).Text = "600005"
			LypaLogs1(10).Text = "600010"
			
			LypaLogs2(0).Text = "600300"
			LypaLogs2(1).Text = "600302"
			LypaLogs2(2).Text = "600301"
			LypaLogs2(3).Text = "600304"
			LypaLogs2(4).Text = "540302"
			LypaLogs2(5).Text = "540300"
			LypaLogs2(6).Text = "330000"
			LypaLogs2(7).Text = "330200"
			LypaLogs2(8).Text = "530000"
			LypaLogs2(9).Text = ""
			LypaLogs2(10).Text = "540300"
		End If
		
		' AdoRslt is shared with LogsDt_Load, and an ADO Recordset that is already open cannot be
		' opened again, so it is closed here.
		AdoRslt.Close
		
	End Sub
	
	Private Sub DefBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DefBut.Click
		
		' Shown as a non-modal MDI child of Main, so this handler returns at once.
		DefLogsDt.MdiParent = Main
		DefLogsDt.show
		
	End Sub
	
	Private Sub DelBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DelBut.Click
		
		' DefaultButton2 makes No the default answer.
		If MsgBox("ΠΡΟΣΟΧΗ !!!" & vbCr & vbCr & "Να διαγραφούν οι λογαριασμοί.", MsgBoxStyle.Critical + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "Διαγραφή Λογαριασμών") = MsgBoxResult.Yes Then
			
			' Removes the current company's rows from both Logs and Logs1, then closes the form.
			MisCon.Execute("Delete From Logs Where Ccode='" & SqlText(Gcode(0)) & "'", , ADODB.CommandTypeEnum.adCmdText)
			MisCon.Execute("Delete From Logs1 Where Ccode='" & SqlText(Gcode(0)) & "'", , ADODB.CommandTypeEnum.adCmdText)
			
			Close
		End If
		
	End Sub
	
	Private Sub LcostLog_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles LcostLog.Leave
		Dim Index As Short = LcostLog.GetIndex(eventSender)
		' Left-pads the cost log to two digits, e.g. 5 becomes 05, but only when the matching cost
		' code is filled. A value longer than two characters gives New String a negative count,
		' which throws.
		If Trim(LcostCod(Index).Text) <> "" Then LcostLog(Index).Text = New String("0", 2 - Len(LcostLog(Index).Text)) & LcostLog(Index).Text 
	End Sub
	
	Private Sub LogsTab_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles LogsTab.SelectedIndexChanged
		
		' The TabIndex ranges here must match FindTab; when the focused control lies outside the
		' newly selected page's range, focus jumps to that page's first field.
		Select Case LogsTab.SelectedIndex
			Case 0
				If ActiveControl.TabIndex < 0 Or ActiveControl.TabIndex > 39 Then LtamCod(0).Focus
			Case 1
				If ActiveControl.TabIndex < 40 Or ActiveControl.TabIndex > 79 Then LcostCod(0).Focus
			Case 2
				If ActiveControl.TabIndex < 80 Or ActiveControl.TabIndex > 101 Then LhmLogs1(0).Focus
			Case 3
				If ActiveControl.TabIndex < 102 Or ActiveControl.TabIndex > 123 Then LypaLogs1(0).Focus
			Case 4
				If ActiveControl.TabIndex < 124 Or ActiveControl.TabIndex > 152 Then LepagCod(0).Focus
				
			Case 5
				If ActiveControl.TabIndex < 153 Or ActiveControl.TabIndex > 163 Then LempLog(0).Focus
			Case 6
				If ActiveControl.TabIndex < 164 Or ActiveControl.TabIndex > 173 Then LtritLog(0).Focus
			Case 7
				' Page 7 holds the second half of the 40 tam fields, so it starts at LtamCod(20).
				If ActiveControl.TabIndex < 174 Or ActiveControl.TabIndex > 213 Then LtamCod(20).Focus
			Case 8
				If ActiveControl.TabIndex < 214 Or ActiveControl.TabIndex > 218 Then Lexodo(0).Focus
		End Select
		
	End Sub
	
	Private Sub Find_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Find.Click
		
		Dim FindInd As Short
		
		' The button number comes from characters 5 and 6 of its name, e.g. Find55 gives 55, which
		' the last case maps to LtamCod(25); Find7 gives 7.
		FindInd = CShort(Mid(eventSender.name, 5, 2))
		
		Select Case FindInd
			Case 0 To 19
				LtamCod(FindInd).Focus
			Case 20 To 39
				LcostCod(FindInd - 20).Focus
			Case 40 To 49
				LepagCod(FindInd - 40).Focus
			Case 50 To 69
				LtamCod(FindInd - 30).Focus
		End Select
		
		' Replays F3 through the key handler so the search form matching the newly focused field
		' opens.
		LogsDt_KeyDown(Me, New System.Windows.Forms.KeyEventArgs(System.Windows.Forms.Keys.F3))
		
	End Sub
	
	Private Sub LogsDt_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
		Dim Index As Short
		
		If WindowState = System.Windows.Forms.FormWindowState.Minimized Then Exit Sub
		
		' KeyPr still holds F3 when the form comes back from a search opened by F3. Names are cut
		' to seven characters, which is why the cases read LepagCo and LcostCo. The tam search
		' returns its code in Gcode(9), the codes search in Gcode(1); after loading, focus moves
		' to the field next to the code.
		If KeyPr = System.Windows.Forms.Keys.F3 Then
			Select Case VB.Left(ActiveControl.Name, 7)
				Case "LtamCod"
					Index = LtamCod.GetIndex(ActiveControl)
					If Trim(Gcode(9)) <> "" Then
						LtamCod(Index).Text = Trim(Gcode(9))
						LoadTam(Index)
					End If
					LtamLog(Index).Focus
				Case "LepagCo"
					Index = LepagCod.GetIndex(ActiveControl)
					If Trim(Gcode(1)) <> "" Then
						LepagCod(Index).Text = Trim(Gcode(1))
						LoadEpag(Index)
					End If
					LepagLog1(Index).Focus
				Case "LcostCo"
					Index = LcostCod.GetIndex(ActiveControl)
					If Trim(Gcode(1)) <> "" Then
						LcostCod(Index).Text = Trim(Gcode(1))
						LoadCost(Index)
					End If
					LcostLog(Index).Focus
			End Select
		End If
		
		
		' KeyPr is 0 right after load and also after Enter, Up, Down or F10, so an activation
		' after any of those returns to the first page.
		If KeyPr = 0 Then
            LogsTab.SelectedIndex = 0
			LtamCod(0).Focus
		End If
		
	End Sub
	
	''' <summary>
	''' Attached to every control in LogsDt_Load; it calls Activate only when the control is not a
	''' Button and its name does not start with Find.
	''' </summary>
	Private Sub ForAll_Click(ByVal sender As Object, ByVal e As EventArgs)
        If VB.Left(sender.Name, 4) <> "Find" And Not TypeOf sender Is Button Then Activate()
		
	End Sub
	
	Private Sub Frm_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Click
		
		Activate()		
		
	End Sub
	
	Private Sub LogsDt_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		
        ' Any error shows a message and resumes at the next statement, so loading goes on with
        ' whatever succeeded.
        On Error GoTo err_Error

        Dim allControls As New List(Of Control)()
        ' GetNextControl walks the tab order through nested containers, so the loop also collects
        ' fields inside tab pages.
        Dim ctrl As Control = GetNextControl(Me, True)

        allControls.Add(ctrl)
        While ctrl IsNot Nothing
            ctrl = GetNextControl(ctrl, True)
            If ctrl IsNot Nothing Then
                allControls.Add(ctrl)
            End If
        End While

        For Each c As Control In allControls
            AddHandler c.Click, AddressOf ForAll_Click
        Next
		
		' Makes the first Activated event select page 0.
		KeyPr = 0
		
		Me.Left = (MainClWid - Me.Width) / 2
		Me.Top = (MainClHei - Me.Height) / 2
		
		FixColors(Me)
		
		' FldCnt set here is passed to Lbmodule.KeyDown and KeyUp for Enter and arrow navigation.
		CountCtrls(Me, FldCnt)
		
		' The left join still returns the Logs row when no Logs1 row exists, with Lexodo then
		' Null; a company with only a Logs1 row returns nothing.
		AdoRslt.Open("Select Logs.*,Logs1.Lexodo From Logs Left Outer Join Logs1 On Logs.Ccode=Logs1.Ccode Where Logs.Ccode='" & SqlText(Gcode(0)) & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
		
		If AdoRslt.RecordCount > 0 Then
			' ErgNo 2 makes SaveBut_Click run Update; 1 makes it run Insert.
			ErgNo = 2
			SaveBut.Text = "Μεταβολή"
			LoadData
		Else
			ErgNo = 1
			SaveBut.Text = "Εισαγωγή"
		End If
		
		' When Ergasia(0) is 3 the save button stays disabled, and F10 checks Enabled as well.
		SaveBut.Enabled = Not (Ergasia(0) = 3)
		
		' RecordCount is read before AdoRslt is closed; deleting is offered only when a row
		' exists.
		DelBut.Enabled = AdoRslt.RecordCount > 0
		
		AdoRslt.Close
		
		' Five labels for the five Lexodo fields that SaveBut_Click packs into LogStr(16).
		Lbl(77).Text = GlParam.Exoda(0)
		Lbl(78).Text = GlParam.Exoda(1)
		Lbl(79).Text = GlParam.Exoda(2)
		Lbl(80).Text = GlParam.Exoda(3)
		Lbl(81).Text = GlParam.Exoda(4)
		
        On Error GoTo 0
        Exit Sub
err_Error:
        MsgBox(Err.Number & " " & Err.Description, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "ΠΡΟΣΟΧΗ !!!")
        Resume Next
		
	End Sub
	
	Private Sub ExitBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ExitBut.Click
		
		' Escape also arrives here through LogsDt_KeyDown.
		AdoRslt = Nothing
		Close()
		
	End Sub
	
	Private Sub LogsDt_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
		
		' KeyAscii is set to 0 for navigation keys and F10 so that KeyPr ends as 0; other keys, F3
		' included, leave their code in KeyPr.
		Dim KeyAscii As Short = CShort(eventArgs.KeyCode)
		
		Select Case KeyAscii
			Case System.Windows.Forms.Keys.Enter
				eventArgs.Handled = True
				' Lbmodule moves focus by TabIndex, then FindTab switches to the page that owns
				' the new focus.
				Lbmodule.KeyDown(Me, FldCnt, ActiveControl.TabIndex, True)
				FindTab()
				KeyAscii = 0
			Case System.Windows.Forms.Keys.Down
				eventArgs.Handled = True
				Lbmodule.KeyDown(Me, FldCnt, ActiveControl.TabIndex, True)
				FindTab()
				KeyAscii = 0
			Case System.Windows.Forms.Keys.Up
				eventArgs.Handled = True
				Lbmodule.KeyUp(Me, FldCnt, ActiveControl.TabIndex, True)
				FindTab()
				KeyAscii = 0
			Case System.Windows.Forms.Keys.PageUp
				eventArgs.Handled = True
				' PageUp wraps from the first page to the last, PageDown from the last to the
				' first.
				If LogsTab.SelectedIndex > 0 Then
					LogsTab.SelectedIndex = LogsTab.SelectedIndex - 1
				Else
					LogsTab.SelectedIndex = LogsTab.TabPages.Count - 1
				End If
			Case System.Windows.Forms.Keys.PageDown
				eventArgs.Handled = True
				If LogsTab.SelectedIndex < LogsTab.TabPages.Count - 1 Then
					LogsTab.SelectedIndex = LogsTab.SelectedIndex + 1
				Else
					LogsTab.SelectedIndex = 0
				End If
			Case System.Windows.Forms.Keys.Escape
				eventArgs.Handled = True
				ExitBut_Click(ExitBut, New System.EventArgs())
            ' KeyPr keeps F3 here, which LogsDt_Activated uses to fill the field on return.
            ' CodeSelected is set before LbCodesSrch opens: 8 for LepagCod fields, 5 for LcostCod
            ' fields.
            Case System.Windows.Forms.Keys.F3
                eventArgs.Handled = True
                Select Case VB.Left(ActiveControl.Name, 7)
                    Case "LtamCod"
                        TamSrch.MdiParent = Main
                        TamSrch.show()
                    Case "LepagCo"
                        CodeSelected = 8
                        LbCodesSrch.MdiParent = Main
                        LbCodesSrch.show()
                End Select
                If VB.Left(ActiveControl.Name, 8) = "LcostCod" Then
                    CodeSelected = 5
                    LbCodesSrch.MdiParent = Main
                    LbCodesSrch.show()
				End If
            Case System.Windows.Forms.Keys.F10
                eventArgs.Handled = True
                If SaveBut.Enabled Then SaveBut_Click(SaveBut, New System.EventArgs())
                KeyAscii = 0
		End Select
		
		KeyPr = KeyAscii
		
	End Sub
	
	Private Sub SaveBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SaveBut.Click
		
		' Slot widths: 0 holds 40 tam codes of 4 characters (160 in all), 3 holds 20 cost codes of
		' 4, 4 holds 20 cost logs of 2, 5 holds 10 epag codes of 4; the rest hold 16-character
		' entries. Every entry must fit its width, since a longer one gives New String a negative
		' count, which throws before the error handler is set.
		Dim LogStr(16) As String
		Dim I As Byte
		
		For I = 0 To 16
			LogStr(I) = ""
		Next I
		
		' One loop covers all arrays; the If blocks cut it to each array's size (40, 20, 10, 9, 11
		' or 5).
		For I = 0 To 39
			LogStr(0) = LogStr(0) & LtamCod(I).Text & New String(" ", 4 - Len(LtamCod(I).Text))
			If I <= 19 Then
				LogStr(3) = LogStr(3) & LcostCod(I).Text & New String(" ", 4 - Len(LcostCod(I).Text))
				' Padded on the left with zeros, so an empty cost log is stored as 00.
				LogStr(4) = LogStr(4) & New String("0", 2 - Len(LcostLog(I).Text)) & LcostLog(I).Text
			End If
			If I <= 9 Then
				LogStr(1) = LogStr(1) & LtamLog(I).Text & New String(" ", 16 - Len(LtamLog(I).Text))
				LogStr(2) = LogStr(2) & LtamLog(I + 10).Text & New String(" ", 16 - Len(LtamLog(I + 10).Text))
				LogStr(14) = LogStr(14) & LtamLog(I + 20).Text & New String(" ", 16 - Len(LtamLog(I + 20).Text))
				LogStr(15) = LogStr(15) & LtamLog(I + 30).Text & New String(" ", 16 - Len(LtamLog(I + 30).Text))
				LogStr(5) = LogStr(5) & LepagCod(I).Text & New String(" ", 4 - Len(LepagCod(I).Text))
				LogStr(6) = LogStr(6) & LepagLog1(I).Text & New String(" ", 16 - Len(LepagLog1(I).Text))
				LogStr(9) = LogStr(9) & LtritLog(I).Text & New String(" ", 16 - Len(LtritLog(I).Text))
			End If
			If I <= 8 Then
				LogStr(7) = LogStr(7) & LepagLog2(I).Text & New String(" ", 16 - Len(LepagLog2(I).Text))
			End If
			If I <= 10 Then
				LogStr(8) = LogStr(8) & LempLog(I).Text & New String(" ", 16 - Len(LempLog(I).Text))
				LogStr(11) = LogStr(11) & LhmLogs2(I).Text & New String(" ", 16 - Len(LhmLogs2(I).Text))
				LogStr(13) = LogStr(13) & LypaLogs2(I).Text & New String(" ", 16 - Len(LypaLogs2(I).Text))
				LogStr(10) = LogStr(10) & LhmLogs1(I).Text & New String(" ", 16 - Len(LhmLogs1(I).Text))
				LogStr(12) = LogStr(12) & LypaLogs1(I).Text & New String(" ", 16 - Len(LypaLogs1(I).Text))
			End If
			If I <= 4 Then
				LogStr(16) = LogStr(16) & Lexodo(I).Text & New String(" ", 16 - Len(Lexodo(I).Text))
			End If
		Next I
		
		
        On Error GoTo err_Error

        If ErgNo = 1 Then
            ' On insert, Gcode(0) is refreshed from the Ccode control of an open LbCompDt form,
            ' searched through its tab pages and group boxes.
            Dim frmCnt As Byte = My.Application.OpenForms.Count()
            For I = 0 To frmCnt - 1
                If My.Application.OpenForms(I).Name = "LbCompDt" Then
                    For Each tabpg As TabPage In My.Application.OpenForms(I).Controls
                        For Each gbox As GroupBox In tabpg.Controls
                            For Each cntrl As Control In gbox.Controls
                                If cntrl.Name = "Ccode" Then Gcode(0) = cntrl.Text
                            Next
                        Next
                    Next
                End If
            Next
        End If

        If ErgNo = 1 Then
            ' LogStr(14) and LogStr(15) go to LtamLogs3 and LtamLogs4, so slot order differs from
            ' column order.
            MisCon.Execute("Insert Into Logs (Ccode,LtamCod,LtamLogs1,LtamLogs2,LtamLogs3,LtamLogs4,LcostCod,LcostLogs,LepagCod,LepagLogs1,LepagLogs2,LempLogs,LtritLogs,LhmLogs1,LhmLogs2,LypaLogs1,Lypalogs2) Values ('" & SqlText(Gcode(0)) & "','" & SqlText(LogStr(0)) & "','" & SqlText(LogStr(1)) & "','" & SqlText(LogStr(2)) & "','" & SqlText(LogStr(14)) & "','" & SqlText(LogStr(15)) & "','" & SqlText(LogStr(3)) & "','" & SqlText(LogStr(4)) & "','" & SqlText(LogStr(5)) & "','" & SqlText(LogStr(6)) & "','" & SqlText(LogStr(7)) & "','" & SqlText(LogStr(8)) & "','" & SqlText(LogStr(9)) & "','" & SqlText(LogStr(10)) & "','" & SqlText(LogStr(11)) & "','" & SqlText(LogStr(12)) & "','" & SqlText(LogStr(13)) & "')", , ADODB.CommandTypeEnum.adCmdText)
        Else
            MisCon.Execute("Update Logs Set LtamCod='" & SqlText(LogStr(0)) & "',LtamLogs1='" & SqlText(LogStr(1)) & "',LtamLogs2='" & SqlText(LogStr(2)) & "',LtamLogs3='" & SqlText(LogStr(14)) & "',LtamLogs4='" & SqlText(LogStr(15)) & "',LcostCod='" & SqlText(LogStr(3)) & "',LcostLogs='" & SqlText(LogStr(4)) & "',LepagCod='" & SqlText(LogStr(5)) & "',LepagLogs1='" & SqlText(LogStr(6)) & "',LepagLogs2='" & SqlText(LogStr(7)) & "',LempLogs='" & SqlText(LogStr(8)) & "',LtritLogs='" & SqlText(LogStr(9)) & "',LhmLogs1='" & SqlText(LogStr(10)) & "',LhmLogs2='" & SqlText(LogStr(11)) & "',LypaLogs1='" & SqlText(LogStr(12)) & "',LypaLogs2='" & SqlText(LogStr(13)) & "' Where Ccode='" & SqlText(Gcode(0)) & "'", , ADODB.CommandTypeEnum.adCmdText)
        End If

        ' FldNull decides whether the Logs1 row is inserted or updated.
        If FldNull Then
            MisCon.Execute("Insert Into Logs1 (Ccode,Lexodo) Values ('" & SqlText(Gcode(0)) & "','" & SqlText(LogStr(16)) & "')")
        Else
            MisCon.Execute("Update Logs1 Set Lexodo='" & SqlText(LogStr(16)) & "' Where Ccode='" & SqlText(Gcode(0)) & "'", , ADODB.CommandTypeEnum.adCmdText)
        End If

        On Error GoTo 0
        ' Because the handler resumes at the next statement, the remaining writes and this Close
        ' still run after a reported error.
        Close()
        Exit Sub
err_Error:
        ' This error number gets message 7 from ErrMess; any other shows its number and
        ' description.
        If Err.Number = -2147217900 Then
            ErrMess(7, "", "", 0)
        Else
            MsgBox(Err.Number & " " & Err.Description, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "ΠΡΟΣΟΧΗ !!!")
        End If
        Resume Next
		
	End Sub
	
	''' <summary>
	''' Maps the focused TabIndex to its page with the same ranges as LogsTab_SelectedIndexChanged,
	''' e.g. 150 gives page 4; a value above 218 leaves the page unchanged.
	''' </summary>
	Private Sub FindTab()
		
		Dim KeyAscii As Integer
		
		KeyAscii = ActiveControl.TabIndex
		
		Select Case KeyAscii
			Case 0 To 39
				LogsTab.SelectedIndex = 0
			Case 40 To 79
				LogsTab.SelectedIndex = 1
			Case 80 To 101
				LogsTab.SelectedIndex = 2
			Case 102 To 123
				LogsTab.SelectedIndex = 3
			Case 124 To 152
				LogsTab.SelectedIndex = 4
				
			Case 153 To 163
				LogsTab.SelectedIndex = 5
			Case 164 To 173
				LogsTab.SelectedIndex = 6
			Case 174 To 213
				LogsTab.SelectedIndex = 7
			Case 214 To 218
				LogsTab.SelectedIndex = 8
		End Select
		
	End Sub
	
	Private Sub LcostCod_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles LcostCod.Leave
		Dim Index As Short = LcostCod.GetIndex(eventSender)
		' Zero-pads to four characters, e.g. 12 becomes 0012; an empty code becomes 0000 before
		' LoadCost runs.
		If Len(LcostCod(Index).Text) < 4 Then LcostCod(Index).Text = New String("0", 4 - Len(LcostCod(Index).Text)) & LcostCod(Index).Text 
		LoadCost(Index)
	End Sub
	
	Private Sub LepagCod_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles LepagCod.Leave
		Dim Index As Short = LepagCod.GetIndex(eventSender)
		' Same padding as cost codes, so an empty field becomes 0000 before LoadEpag runs.
		If Len(LepagCod(Index).Text) < 4 Then LepagCod(Index).Text = New String("0", 4 - Len(LepagCod(Index).Text)) & LepagCod(Index).Text 
		LoadEpag(Index)
	End Sub
	
	Private Sub LtamCod_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles LtamCod.Leave
		Dim Index As Short = LtamCod.GetIndex(eventSender)
		' Tam codes are looked up as typed, without padding.
		LoadTam(Index)
	End Sub
	
	''' <summary>
	''' Looks up Tper for the code and shows it in LtamLekt. A blank code clears only the
	''' description, while a code not found in Tam clears the code, its description and its log. The
	''' recordset is local and closed on each call.
	''' </summary>
	Private Sub LoadTam(ByRef Index As Short)
		Dim RsTam As New ADODB.Recordset
		
		If Trim(LtamCod(Index).Text) = "" Then
			LtamLekt(Index).Text = ""
		Else
			RsTam.Open("Select Tper From Tam Where Tcode='" & SqlText(LtamCod(Index).Text) & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
			If RsTam.RecordCount > 0 Then
				LtamLekt(Index).Text = RsTam.Fields(0).Value
			Else
				LtamCod(Index).Text = ""
				LtamLekt(Index).Text = ""
				LtamLog(Index).Text = ""
			End If
			RsTam.Close
			RsTam = Nothing
		End If
	End Sub
End Class
