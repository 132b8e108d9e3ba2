' Edits the single row of the Logs table keyed by Ccode 'WELBEREX', which stores codes and account
' texts for eight tabs of indexed text boxes as fixed-width strings. Load reads the row and picks
' insert or update mode. The Leave handlers pad each code and look up its description through
' LoadTam, LoadCost and LoadEpag. F3 opens a search form, and Activated copies the chosen code
' from Gcode back into the focused box. KeyDown moves focus by tab index and calls FindTab to show
' the owning page, while Keypr carries the last key from KeyDown to Activated.
Option Strict Off
Option Explicit On
Partial Class DefLogsDt
    Inherits System.Windows.Forms.Form
    Public WithEvents Find20 As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' Last key left by KeyDown. Enter, Up, Down and F10 reset it to 0, F3 and other keys stay as
    ''' pressed, and Load starts it at 0.
    ''' </summary>
    Dim Keypr As Short
	''' <summary>
	''' Set once at Load: 1 when no 'WELBEREX' row existed, 2 when one did. SaveBut_Click uses it to
	''' choose Insert or Update.
	''' </summary>
	Dim ErgNo As Short
	''' <summary>
	''' Filled by CountCtrls at Load and passed to Lbmodule.KeyDown and KeyUp for focus movement.
	''' </summary>
	Dim FldCnt As Short
	
	Private Sub DelBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DelBut.Click
		If MsgBox("ΠΡΟΣΟΧΗ !!!" & vbCr & vbCr & "Να διαγραφούν οι λογαριασμοί.", MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2 + MsgBoxStyle.Critical, "Διαγραφή Λογαριασμών") = MsgBoxResult.Yes Then
            ' All mappings live in the one 'WELBEREX' row, so this removes every tab's settings at
            ' once. DefaultButton2 makes No the default answer.
            MisCon.Execute("Delete From Logs Where Ccode='WELBEREX'", , ADODB.CommandTypeEnum.adCmdText)
            ' Closing right after the delete means the form never stays in update mode (ErgNo 2)
            ' with no row left to update.
            Me.Close()
            Exit Sub
        End If
    End Sub
	
	''' <summary>
	''' Left-pads the two-digit log number with zeros, but only on rows whose cost code is filled,
	''' e.g. "5" becomes "05".
	''' </summary>
	Private Sub LcostLog_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles LcostLog.Leave
		Dim Index As Short = LcostLog.GetIndex(eventSender)
		
		If Trim(LcostCod(Index).Text) <> "" Then
			LcostLog(Index).Text = New String("0", 2 - Len(LcostLog(Index).Text)) & LcostLog(Index).Text
		End If
	End Sub
	
	''' <summary>
	''' Each page owns a contiguous TabIndex range, the same ranges FindTab uses. When focus lies
	''' outside the new page's range, it moves to that page's first box, so the keyboard always
	''' works on the visible page.
	''' </summary>
	Private Sub LogsTab_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles LogsTab.SelectedIndexChanged
		Static Idx As Short = LogsTab.SelectedIndex
		
		Select Case LogsTab.SelectedIndex
			Case 0
				If Me.ActiveControl.TabIndex < 0 Or Me.ActiveControl.TabIndex > 39 Then LtamCod(0).Focus()
			Case 1
                If Me.ActiveControl.TabIndex < 40 Or Me.ActiveControl.TabIndex > 79 Then LcostCod(0).Focus()
			Case 2
                If Me.ActiveControl.TabIndex < 80 Or Me.ActiveControl.TabIndex > 101 Then LhmLogs1(0).Focus()
			Case 3
                If Me.ActiveControl.TabIndex < 102 Or Me.ActiveControl.TabIndex > 123 Then LypaLogs1(0).Focus()
			Case 4
                If Me.ActiveControl.TabIndex < 124 Or Me.ActiveControl.TabIndex > 152 Then LepagCod(0).Focus()
			Case 5
                If Me.ActiveControl.TabIndex < 153 Or Me.ActiveControl.TabIndex > 163 Then LempLog(0).Focus()
			Case 6
                If Me.ActiveControl.TabIndex < 164 Or Me.ActiveControl.TabIndex > 173 Then LtritLog(0).Focus()
			Case 7
                If Me.ActiveControl.TabIndex < 174 Or Me.ActiveControl.TabIndex > 213 Then LtamCod(20).Focus()
		End Select
        Idx = LogsTab.SelectedIndex
	End Sub
	
	Private Sub Find_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Find.Click
		Dim I As Short
		
        ' Characters 5 and 6 of the button name give its number. For example, "Find23" gives 23
        ' and focuses LcostCod(3), "Find45" focuses LepagCod(5), and "Find52" focuses LtamCod(22)
        ' on the last page.
        I = CShort(Mid(eventSender.name, 5, 2)) 'Getting the index of the button
        Select Case I
            Case 0 To 19
                LtamCod(I).Focus()
            Case 20 To 39
                LcostCod(I - 20).Focus()
            Case 40 To 49
                LepagCod(I - 40).Focus()
            Case 50 To 69
                LtamCod(I - 30).Focus()
        End Select

        ' Simulates F3 so KeyDown opens the search form that matches the box just focused.
        Call DefLogsDt_KeyDown(Me, New System.Windows.Forms.KeyEventArgs(System.Windows.Forms.Keys.F3))
	End Sub
	
	Private Sub DefLogsDt_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
        Dim Index As Short

        ' A minimized form keeps its fields and focus untouched.
        If WindowState = System.Windows.Forms.FormWindowState.Minimized Then Exit Sub

        ' Keypr keeps Keys.F3 when the form reactivates after a search window. The
        ' chosen code is then read from Gcode(9) for tam codes or Gcode(1) for cost and epag
        ' codes. An empty value leaves the field as it was.
        If Keypr = System.Windows.Forms.Keys.F3 Then
            ' Seven characters are enough to tell the three code arrays apart, hence the cut names
            ' "LcostCo" and "LepagCo". Whether or not a code came back, focus then moves to the
            ' log box on the same row.
            Select Case Strings.Left(Me.ActiveControl.Name, 7)
                Case "LtamCod"
                    Index = LtamCod.GetIndex(Me.ActiveControl)
                    If Trim(Gcode(9)) <> "" Then
                        LtamCod(Index).Text = Trim(Gcode(9))
                        Call LoadTam(Index)
                    End If
                    LtamLog(Index).Focus()
                Case "LcostCo"
                    Index = LcostCod.GetIndex(Me.ActiveControl)
                    If Trim(Gcode(1)) <> "" Then
                        LcostCod(Index).Text = Trim(Gcode(1))
                        Call LoadCost(Index)
                    End If
                    LcostLog(Index).Focus()
                Case "LepagCo"
                    Index = LepagCod.GetIndex(Me.ActiveControl)
                    If Trim(Gcode(1)) <> "" Then
                        LepagCod(Index).Text = Trim(Gcode(1))
                        Call LoadEpag(Index)
                    End If
                    LepagLog1(Index).Focus()
            End Select
        End If

        ' A zero Keypr means no search is pending, as on first activation after Load. It is also 0
        ' after Enter, Up, Down or F10, so activating the form then also returns to the first page
        ' and first box.
        If Keypr = 0 Then
            LogsTab.SelectedIndex = 0
            LtamCod(0).Focus()
        End If
    End Sub

    ''' <summary>
    ''' Attached to every control at Load. A click on any control that is not a button and whose
    ''' name does not start with "Find" activates this form.
    ''' </summary>
    Private Sub ForAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If Strings.Left(sender.Name, 4) <> "Find" And TypeOf (sender) IsNot System.Windows.Forms.Button Then Me.Activate()
    End Sub

    Private Sub Frm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Click
        Me.Activate()
    End Sub

	Private Sub DefLogsDt_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		On Error GoTo LoadErr

        ' GetNextControl walks controls in tab order and descends into containers, so boxes inside
        ' the tab pages are included. The first result is added before the loop, and the loop
        ' stops at Nothing.
        Dim allControls As New System.Collections.Generic.List(Of Control)()
        Dim c As Control = Me.GetNextControl(Me, True)
        allControls.Add(c)
        Do While Not (c Is Nothing)
            c = Me.GetNextControl(c, True)
            If c IsNot Nothing Then
                allControls.Add(c)
            End If
        Loop

        For Each ctl1 As Control In allControls
            AddHandler ctl1.Click, AddressOf ForAll_Click
        Next
        allControls.Clear()

        Keypr = 0
        ' Centres the form inside the main window's client area, using MainClWid and MainClHei.
        Me.Left = (MainClWid - Me.Width) / 2
        Me.Top = (MainClHei - Me.Height) / 2
		Call FixColors(Me)
		Call CountCtrls(Me, FldCnt)
        ' AdoRslt is still open while LoadData runs. It is closed only after RecordCount has also
        ' set DelBut.
        AdoRslt.Open("Select * From Logs Where Ccode='WELBEREX'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
		If AdoRslt.RecordCount > 0 Then
			ErgNo = 2
			SaveBut.Text = "Μεταβολή"
			Call LoadData()
		Else
			ErgNo = 1
			SaveBut.Text = "Εισαγωγή"
		End If
        ' When Ergasia(0) is 3, saving is disabled, but the values still load.
        SaveBut.Enabled = Ergasia(0) <> 3
        DelBut.Enabled = AdoRslt.RecordCount > 0
        AdoRslt.Close()
        On Error GoTo 0
        Exit Sub
' Resume Next shows the error and continues with the following statement, so one failing step does
' not stop the rest of Load.
LoadErr:
        MsgBox(Err.Number & " " & Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ !!!")
        Resume Next
    End Sub
	
	Private Sub ExitBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ExitBut.Click
		AdoRslt = Nothing
		Me.Close()
		Exit Sub
	End Sub
	
	Private Sub DefLogsDt_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		
		Select Case KeyCode
			' Enter and Down both move focus forward through Lbmodule.KeyDown, and Up moves it
			' backward. FindTab then flips to the page that owns the new control.
			Case System.Windows.Forms.Keys.Enter
				eventArgs.Handled = True
				Call Lbmodule.KeyDown(Me, FldCnt, Me.ActiveControl.TabIndex, True)
				Call FindTab()
				KeyCode = 0
			Case System.Windows.Forms.Keys.Down
				eventArgs.Handled = True
				Call Lbmodule.KeyDown(Me, FldCnt, Me.ActiveControl.TabIndex, True)
				Call FindTab()
				KeyCode = 0
			Case System.Windows.Forms.Keys.Up
				eventArgs.Handled = True
				Call Lbmodule.KeyUp(Me, FldCnt, Me.ActiveControl.TabIndex, True)
				Call FindTab()
				KeyCode = 0
			' PageUp and PageDown wrap around. PageUp on page 0 goes to the last page, and
			' PageDown on the last page returns to page 0.
			Case System.Windows.Forms.Keys.PageUp
				eventArgs.Handled = True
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
				Call ExitBut_Click(ExitBut, New System.EventArgs())
			Case System.Windows.Forms.Keys.F3
				eventArgs.Handled = True
				Select Case Strings.Left(Me.ActiveControl.Name, 7)
					Case "LtamCod"
                        TamSrch.MdiParent = My.Forms.Main
                        TamSrch.Show()
					' CodeSelected 5 and 8 match the "05" and "08" key prefixes and the Codes(5)
					' and Codes(8) layouts that LoadCost and LoadEpag use.
					Case "LcostCo"
						CodeSelected = 5
                        LbCodesSrch.MdiParent = My.Forms.Main
                        LbCodesSrch.Show()
					Case "LepagCo"
						CodeSelected = 8
                        LbCodesSrch.MdiParent = My.Forms.Main
                        LbCodesSrch.Show()
				End Select
			Case System.Windows.Forms.Keys.F10
				eventArgs.Handled = True
				' F10 saves only when SaveBut is enabled, so the Ergasia(0) rule from Load also
				' holds for the keyboard.
				If SaveBut.Enabled Then Call SaveBut_Click(SaveBut, New System.EventArgs())
				KeyCode = 0
		End Select
		' Activated reads this value when the form returns from a search window.
		Keypr = KeyCode
	End Sub
	
	Private Sub SaveBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SaveBut.Click
        ' Each element becomes one column string, made of fixed-width slots: 4 characters per
        ' code, 16 per log text and 2 digits per cost log. Elements 14 and 15 hold LtamLogs3 and
        ' LtamLogs4.
        Dim Fields(15) As String
        Dim I As Byte

        For I = 0 To 15
            Fields(I) = ""
        Next

        For I = 0 To 39
            ' All 40 tam codes go into one string of 160 characters.
            Fields(0) = Fields(0) & LtamCod(I).Text & New String(" ", 4 - Len(LtamCod(I).Text))
            If I <= 19 Then
                Fields(3) = Fields(3) & LcostCod(I).Text & New String(" ", 4 - Len(LcostCod(I).Text))
                ' Cost logs are zero-padded to two digits, e.g. "7" becomes "07", giving 20 slots
                ' of 2 characters.
                Fields(4) = Fields(4) & New String("0", 2 - Len(LcostLog(I).Text)) & LcostLog(I).Text
            End If
            If I <= 9 Then
                ' The 40 tam log texts are split ten per column: 0-9 into LtamLogs1, 10-19 into
                ' LtamLogs2, 20-29 into LtamLogs3 and 30-39 into LtamLogs4.
                Fields(1) = Fields(1) & LtamLog(I).Text & New String(" ", 16 - Len(LtamLog(I).Text))
                Fields(2) = Fields(2) & LtamLog(I + 10).Text & New String(" ", 16 - Len(LtamLog(I + 10).Text))
                Fields(14) = Fields(14) & LtamLog(I + 20).Text & New String(" ", 16 - Len(LtamLog(I + 20).Text))
                Fields(15) = Fields(15) & LtamLog(I + 30).Text & New String(" ", 16 - Len(LtamLog(I + 30).Text))

                Fields(5) = Fields(5) & LepagCod(I).Text & New String(" ", 4 - Len(LepagCod(I).Text))
                Fields(6) = Fields(6) & LepagLog1(I).Text & New String(" ", 16 - Len(LepagLog1(I).Text))
                Fields(9) = Fields(9) & LtritLog(I).Text & New String(" ", 16 - Len(LtritLog(I).Text))
            End If
            If I <= 8 Then
                ' LepagLogs2 has nine slots, while LepagLogs1 has ten.
                Fields(7) = Fields(7) & LepagLog2(I).Text & New String(" ", 16 - Len(LepagLog2(I).Text))
            End If
            If I <= 10 Then
                Fields(8) = Fields(8) & LempLog(I).Text & New String(" ", 16 - Len(LempLog(I).Text))
                Fields(11) = Fields(11) & LhmLogs2(I).Text & New String(" ", 16 - Len(LhmLogs2(I).Text))
                Fields(13) = Fields(13) & LypaLogs2(I).Text & New String(" ", 16 - Len(LypaLogs2(I).Text))

                Fields(10) = Fields(10) & LhmLogs1(I).Text & New String(" ", 16 - Len(LhmLogs1(I).Text))
                Fields(12) = Fields(12) & LypaLogs1(I).Text & New String(" ", 16 - Len(LypaLogs1(I).Text))
            End If
        Next

        For I = 0 To 15
            ' Doubling each apostrophe keeps user text inside the SQL string literals built below.
            Fields(I) = Replace(Fields(I), "'", "''")
        Next

        ' The handler covers only the database write. When the write fails, the form stays open
        ' with the entered data.
        On Error GoTo SaveErr
        ' ErgNo was fixed at Load. 1 means no 'WELBEREX' row existed then, so a new row is
        ' inserted. Otherwise that single row is updated in place.
        If ErgNo = 1 Then
            MisCon.Execute("Insert Into Logs (Ccode,LtamCod,LtamLogs1,LtamLogs2,LtamLogs3,LtamLogs4,LcostCod,LcostLogs," & _
                           "LepagCod,LepagLogs1,LepagLogs2,LempLogs,LtritLogs,LhmLogs1,LhmLogs2,LypaLogs1,Lypalogs2) Values " & _
                           "('WELBEREX','" & Fields(0) & "','" & Fields(1) & "','" & Fields(2) & "','" & Fields(14) & "','" & Fields(15) & "','" & _
                            Fields(3) & "','" & Fields(4) & "','" & Fields(5) & "','" & Fields(6) & "','" & Fields(7) & "','" & _
                            Fields(8) & "','" & Fields(9) & "','" & Fields(10) & "','" & Fields(11) & "','" & Fields(12) & "','" & Fields(13) & "')", , ADODB.CommandTypeEnum.adCmdText)
        Else
            MisCon.Execute("Update Logs Set LtamCod='" & Fields(0) & "',LtamLogs1='" & Fields(1) & "',LtamLogs2='" & Fields(2) & "'" & _
                           ",LtamLogs3='" & Fields(14) & "',LtamLogs4='" & Fields(15) & "',LcostCod='" & Fields(3) & "',LcostLogs='" & Fields(4) & "'" & _
                           ",LepagCod='" & Fields(5) & "',LepagLogs1='" & Fields(6) & "',LepagLogs2='" & Fields(7) & "',LempLogs='" & Fields(8) & "'" & _
                           ",LtritLogs='" & Fields(9) & "',LhmLogs1='" & Fields(10) & "',LhmLogs2='" & Fields(11) & "',LypaLogs1='" & Fields(12) & "'" & _
                           ",LypaLogs2='" & Fields(13) & "' Where Ccode='WELBEREX'", , ADODB.CommandTypeEnum.adCmdText)
        End If
        On Error GoTo 0
        Me.Close()
        Exit Sub
SaveErr:
        ' One specific error number is reported through ErrMess(7). Any other error shows its
        ' number and description.
        If Err.Number = -2147217900 Then
            Call ErrMess(7)
        Else
            MsgBox(Err.Number & " " & Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ !!!")
        End If
        Exit Sub
    End Sub

    ''' <summary>
    ''' Maps the focused control's TabIndex to its page. An index outside 0 to 213 leaves the page
    ''' unchanged.
    ''' </summary>
    Private Sub FindTab()
        Select Case Me.ActiveControl.TabIndex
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
            End Select
    End Sub

    Private Sub LcostCod_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles LcostCod.Leave
        Dim Index As Short = LcostCod.GetIndex(eventSender)

        ' Codes shorter than four characters are zero-padded, e.g. "12" becomes "0012". An empty
        ' box becomes "0000", which LoadCost then looks up like any other code.
        If Len(LcostCod(Index).Text) < 4 Then
            LcostCod(Index).Text = New String("0", 4 - Len(LcostCod(Index).Text)) & LcostCod(Index).Text
        End If
        Call LoadCost(Index)
    End Sub

    Private Sub LepagCod_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles LepagCod.Leave
        Dim Index As Short = LepagCod.GetIndex(eventSender)

        ' Zero-padding to four characters works as in LcostCod_Leave, then LoadEpag looks up the
        ' code.
        If Len(LepagCod(Index).Text) < 4 Then
            LepagCod(Index).Text = New String("0", 4 - Len(LepagCod(Index).Text)) & LepagCod(Index).Text
        End If
        Call LoadEpag(Index)
    End Sub

    Private Sub LtamCod_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles LtamCod.Leave
        Dim Index As Short = LtamCod.GetIndex(eventSender)

        ' Tam codes are looked up as typed, with no padding.
        Call LoadTam(Index)
    End Sub

    ''' <summary>
    ''' An empty code only clears the description. A known code shows its Tper. An unknown code
    ''' clears the code, description and log of that row, so it is never saved.
    ''' </summary>
    Private Sub LoadTam(ByRef Index As Short)
        Dim TamRs As New ADODB.Recordset

        If Trim(LtamCod(Index).Text) = "" Then
            LtamLekt(Index).Text = ""
        Else
            TamRs.Open("Select Tper From Tam Where Tcode='" & Replace(LtamCod(Index).Text, "'", "''") & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
            If TamRs.RecordCount > 0 Then
                LtamLekt(Index).Text = TamRs.Fields(0).Value
            Else
                LtamCod(Index).Text = ""
                LtamLekt(Index).Text = ""
                LtamLog(Index).Text = ""
            End If
            Call TamRs.Close()
            TamRs = Nothing
        End If
    End Sub

    ''' <summary>
    ''' The lookup key is "05" plus the code, e.g. "0012" becomes "050012". The description is cut
    ''' from Cline at the start and length that Codes(5) gives for field 0. An unknown code clears
    ''' the whole row.
    ''' </summary>
    Private Sub LoadCost(ByRef Index As Short)
        Dim CodeRs As New ADODB.Recordset

        If Trim(LcostCod(Index).Text) = "" Then
            LcostLekt(Index).Text = ""
        Else
            CodeRs.Open("Select Cline From Codes Where Ccode='05" & Replace(LcostCod(Index).Text, "'", "''") & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
            If CodeRs.RecordCount > 0 Then
                LcostLekt(Index).Text = Mid(CodeRs.Fields(0).Value, Codes(5).FldStart(0), Codes(5).FldLen(0))
            Else
                LcostCod(Index).Text = ""
                LcostLekt(Index).Text = ""
                LcostLog(Index).Text = ""
            End If
            Call CodeRs.Close()
            CodeRs = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Works as LoadCost but with prefix "08" and the Codes(8) layout. An unknown code clears
    ''' LepagLog1 on that row and leaves LepagLog2 unchanged.
    ''' </summary>
    Private Sub LoadEpag(ByRef Index As Short)
        Dim CodeRs As New ADODB.Recordset

        If Trim(LepagCod(Index).Text) = "" Then
            LepagLekt(Index).Text = ""
        Else
            CodeRs.Open("Select Cline From Codes Where Ccode='08" & Replace(LepagCod(Index).Text, "'", "''") & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
            If CodeRs.RecordCount > 0 Then
                LepagLekt(Index).Text = Mid(CodeRs.Fields(0).Value, Codes(8).FldStart(0), Codes(8).FldLen(0))
            Else
                LepagCod(Index).Text = ""
                LepagLekt(Index).Text = ""
                LepagLog1(Index).Text = ""
            End If
            CodeRs.Close()
            CodeRs = Nothing
        End If
    End Sub
End Class
