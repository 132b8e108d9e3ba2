' Edits one row of the Report table: it inserts, changes, deletes or copies it, with the mode
' taken from Ergasia(23) and the row key from Gcode(23). Twenty field slots are kept in two
' places: the Rflds boxes show each slot's label and Fcods holds its 4-character code, and
' loading, picking, inserting and deleting always update both together. F3 opens the Lbscroll
' picker and stores F3 in KeyPr, but the choice is applied only later in RepDt_Activated, when the
' form regains focus. Saving checks the slots, then FixSql builds the statement that SaveBut_Click
' runs on MisCon.
Option Strict Off
Option Explicit On
Imports Microsoft.VisualBasic.Compatibility
Imports VB = Microsoft.VisualBasic
Public Class RepDt
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Open only during Load; LoadData reads the current row before Load closes it.
	''' </summary>
	Dim AdoRslt As New ADODB.Recordset
	
	Dim J As Byte
	
	''' <summary>
	''' Last key handled by KeyDown and read by Activated: F3 means a picker choice is waiting, and
	''' 0 sends focus back to the first editable box. Load and the handled Enter, Up, Down and F10
	''' keys leave it at 0.
	''' </summary>
	Dim KeyPr As Short
	Dim I As Short
	''' <summary>
	''' Cleared while the Rsort list is dropped so Up and Down stay with the list; Enter sets it
	''' again.
	''' </summary>
	Dim KeysEnable As Boolean
	Dim FldCnt As Short
	
	Dim Pos As Byte
	''' <summary>
	''' True when any slot holds a code in one of CheckKins' ranges; it decides which Rsort entries
	''' are allowed.
	''' </summary>
	Dim KinData As Boolean
	''' <summary>
	''' Slot codes 0-19, kept aligned with the Rflds boxes; an empty or blank string marks an empty
	''' slot.
	''' </summary>
	Dim Fcods(19) As String
	Dim Flds As String
	
	Private Sub Find_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Find.Click
		
		Dim k As Short
		
		' The button name carries the slot index in characters 5-6, so "Find07" gives 7.
		k = CShort(Mid(eventSender.name, 5, 2))
		Rflds(k).Focus()
		' Simulates F3 on that box so the picker opens for it.
		RepDt_KeyDown(Me, New System.Windows.Forms.KeyEventArgs(System.Windows.Forms.Keys.F3))
	End Sub
	
	
	Private Sub RepDt_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
		
		Dim Index As Short
		
		If Me.WindowState = System.Windows.Forms.FormWindowState.Minimized Then Exit Sub
		
		If KeyPr = System.Windows.Forms.Keys.F3 AndAlso VB.Left(Me.ActiveControl.Name, 5) = "Rflds" Then
			Index = Rflds.GetIndex(CType(Me.ActiveControl, System.Windows.Forms.TextBox))
			' ScrSel is 1-based and 0 means nothing was chosen, so the slot is left unchanged.
			If Lbprog.ScrSel Then
				Rflds(Index).Text = GetFldPer(Rcods(Lbprog.ScrSel - 1))
				Fcods(Index) = Lbmodule.Rcods(Lbprog.ScrSel - 1)
			End If
			
			If Index < 19 Then
				Rflds(Index + 1).Focus()
			Else
				Rper.Focus()
			End If
			CheckKins()
			' The pick has been used, so a later activation leaves focus where it is.
			KeyPr = -1
		End If
		If KeyPr = 0 Then
			If Rcode.Enabled = False Then
				Rper.Focus()
			Else
				Rcode.Focus()
			End If
		End If
	End Sub
	
	Private Sub ForAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
		' Find buttons and other buttons are skipped; a click on any other control activates the
		' form.
		If VB.Left(sender.Name, 4) <> "Find" And TypeOf sender Is System.Windows.Forms.Button = False Then
			Me.Activate()
		End If
	End Sub
	
	Private Sub Frm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Click
		
		Me.Activate()
	End Sub
	
	Private Sub RepDt_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		
		On Error GoTo L0
		Dim J As Byte
		
		Dim allControls As New List(Of Control)
		
		Dim L0nextControl As Control = GetNextControl(Me, True)
		
		allControls.Add(L0nextControl)
		
		
		' Walks every descendant control in tab order until GetNextControl returns Nothing.
		Do Until L0nextControl Is Nothing
			
			L0nextControl = GetNextControl(L0nextControl, True)
			
			If L0nextControl IsNot Nothing Then
				allControls.Add(L0nextControl)
				
			End If
			
		Loop
		
		For Each acontrol As Control In allControls
			
			
			AddHandler acontrol.Click, AddressOf ForAll_Click
			
			
		Next acontrol
		
		KeyPr = 0
		
		KinData = False
		KeysEnable = True
		FindNextWind(False, Pos)
		' Pos 255 means no stored window slot, so the form is centred in the main client area;
		' otherwise the slot's twip position is converted to pixels.
		If Pos = 255 Then
			Me.Left = (MainClWid - Me.Width) / 2
			Me.Top = (MainClHei - Me.Height) / 2
		Else
			Me.Left = VB6.TwipsToPixelsX(WinPos(1, Pos).Left)
			Me.Top = VB6.TwipsToPixelsY(WinPos(1, Pos).Top)
		End If
		FixColors(Me)
		Select Case Ergasia(23)
			Case 1
				SaveBut.Text = "Εισαγωγή"
			Case 2
				SaveBut.Text = "Μεταβολή"
			Case 3
				SaveBut.Text = "Διαγραφή"
			Case 4
				SaveBut.Text = "Αντιγραφή"
		End Select
		Me.Text = SaveBut.Text & " Report"
		CountCtrls(Me, FldCnt)
		
		If Ergasia(23) <> 1 Then 
			AdoRslt.Open("Select * From Report Where Rcode='" & Replace(Gcode(23), "'", "''") & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
			If AdoRslt.RecordCount > 0 Then
				LoadData()
			Else
				ErrMess(8, "", "", 0)
				' Posting Close runs it after Load has returned instead of inside Load.
				Me.BeginInvoke(New System.Windows.Forms.MethodInvoker(AddressOf Me.Close))
			End If
			AdoRslt.Close()
		Else
			For J = 0 To 19
				Fcods(J) = ""
			Next J
			Rsort.SelectedIndex = -1
		End If
		
		' The code can be typed only for insert and copy; for change and delete it identifies the
		' row.
		Rcode.Enabled = Ergasia(23) = 1 Or Ergasia(23) = 4
		
		' Pipe-separated list of the 151 field labels, with a trailing "|", handed to the picker
		' on F3.
		Flds = ""
		For J = 0 To 150
			Flds = Flds & Rpers(J) & "|"
		Next J
		
		On Error GoTo 0
		Exit Sub
' Shows the error and resumes at the next statement, so Load carries on.
L0: 
		MsgBox(Err.Number & " " & Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ !!!")
		Resume Next
	End Sub
	
	Private Sub ExitBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ExitBut.Click
		
		Me.Close()
	End Sub
	
	
	Private Sub RepDt_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		
		Dim FldPos As Short
		Dim FldCod As Short
		Dim FldPer As Short
		
		Select Case KeyCode
			Case System.Windows.Forms.Keys.Enter
				eventArgs.Handled = True
				' Enter always moves on and turns arrow navigation back on.
				Lbmodule.KeyDown(Me, FldCnt, Me.ActiveControl.TabIndex, True)
				KeyCode = 0
				KeysEnable = True
			Case System.Windows.Forms.Keys.Down
				If KeysEnable Then
					eventArgs.Handled = True
					Lbmodule.KeyDown(Me, FldCnt, Me.ActiveControl.TabIndex, True)
					KeyCode = 0
				End If
			Case System.Windows.Forms.Keys.Up
				If KeysEnable Then
					eventArgs.Handled = True
					Lbmodule.KeyUp(Me, FldCnt, Me.ActiveControl.TabIndex, True)
					KeyCode = 0
				End If
			Case System.Windows.Forms.Keys.Escape
				eventArgs.Handled = True
				ExitBut_Click(ExitBut, New System.EventArgs())
			Case System.Windows.Forms.Keys.Insert
				eventArgs.Handled = True
				' Runs only when the last slot is empty, so the shift loses nothing.
				If VB.Left(Me.ActiveControl.Name, 5) = "Rflds" And Trim(Fcods(19)) = "" Then
					FldPos = Rflds.GetIndex(CType(Me.ActiveControl, System.Windows.Forms.TextBox))
					
					
					' Copies from the end downward so no slot is overwritten before it has moved;
					' inserting at slot 5 moves 18 to 19, and so on down to 5 to 6, then clears
					' slot 5.
					For I = 18 To FldPos Step -1
						Rflds(I + 1).Text = Rflds(I).Text
						Fcods(I + 1) = Fcods(I)
					Next I
					Rflds(FldPos).Text = ""
					Fcods(FldPos) = ""
					
				End If
			Case System.Windows.Forms.Keys.Delete
				eventArgs.Handled = True
				If VB.Left(Me.ActiveControl.Name, 5) = "Rflds" Then
					FldPos = Rflds.GetIndex(CType(Me.ActiveControl, System.Windows.Forms.TextBox))
					Rflds(FldPos).Text = ""
					Fcods(FldPos) = ""
					' The cleared slot is overwritten by its neighbour during the shift, and slot
					' 19 is emptied afterwards.
					If FldPos <> 19 Then
						
						For I = FldPos To 18
							Rflds(I).Text = Rflds(I + 1).Text
							Fcods(I) = Fcods(I + 1)
						Next I
					End If
					Rflds(19).Text = ""
					Fcods(19) = ""
				End If
				
			Case System.Windows.Forms.Keys.F1
				eventArgs.Handled = True
				LoadHelp()
			Case System.Windows.Forms.Keys.F3
				eventArgs.Handled = True
				If VB.Left(Me.ActiveControl.Name, 5) = "Rflds" Then
					Lbscroll.MdiParent = Main
					Lbscroll.Show()
					' The picker opens 1500 twips right of and below the form's top-left corner;
					' FldPer and FldCod only carry these coordinates here.
					FldPer = VB6.PixelsToTwipsX(Me.Left) + 1500
					FldCod = VB6.PixelsToTwipsY(Me.Top) + 1500
					
					Lbscroll.InitScroll(FldPer, FldCod, "Πεδίο αρχείου", Flds, False)
				End If
			Case System.Windows.Forms.Keys.F10
				eventArgs.Handled = True
				SaveBut_Click(SaveBut, New System.EventArgs())
				KeyCode = 0
		End Select
		KeyPr = KeyCode
	End Sub
	
    Private Sub RepDt_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Releases the position slot taken by FindNextWind in Load.
        If Pos <> 255 Then
            WinPos(1, Pos).Top = 0
            WinPos(1, Pos).Left = 0
        End If
        AdoRslt = Nothing
    End Sub
	
	Private Sub HlpImg_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles HlpImg.Click
		
		LoadHelp()
	End Sub
	
	Private Sub Rsort_DropDown(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Rsort.DropDown
		
		KeysEnable = False
	End Sub
	
	
	Private Sub Rsort_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Rsort.Leave
		
		' Without data from CheckKins' ranges only entries 0-2 are allowed, otherwise only entries
		' from 3 up; an entry outside that range is reset to 0 or 3.
		If KinData = False And Rsort.SelectedIndex >= 3 Then
			Rsort.SelectedIndex = 0
		ElseIf KinData = True And Rsort.SelectedIndex < 3 Then 
			Rsort.SelectedIndex = 3
		End If
	End Sub
	
	
	Private Sub SaveBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SaveBut.Click
		Dim Sql As String
		Dim FldLen As Short = 0
		Dim LenFl As Byte
		Dim TbVal As Boolean
		Dim Flnd As Boolean = False
		
		' Delete mode skips all checks.
		If Ergasia(23) <> 3 Then
			If Trim(Rcode.Text) = "" Or Trim(Rper.Text) = "" Then
				ErrMess(11, "", "", 0)
				Exit Sub
			End If
			
			If Rsort.SelectedIndex = -1 Then
				If KinData = False Then
					Rsort.SelectedIndex = 0
				Else
					Rsort.SelectedIndex = 3
				End If
			End If
			
			
			' Each slot's code is looked up among the 151 entries. Its width is the larger of the
			' label length (text after the first "_") and Rlens(J), plus one separator; a label
			' "A_Name" with Rlens 10 adds 11. Codes 0001, 0002, 0140 and 0141 do not count toward
			' Flnd.
			For I = 0 To 19
				For J = 0 To 150
					If Rcods(J) = Fcods(I) Then
						If Fcods(I) <> "0001" And Fcods(I) <> "0002" And Fcods(I) <> "0140" And Fcods(I) <> "0141" Then Flnd = True
						LenFl = CByte(Len(Trim(VB.Right(Rpers(J), Len(Rpers(J)) - InStr(1, Rpers(J), "_")))))
						FldLen = FldLen + IIf(LenFl > Rlens(J), LenFl, Rlens(J)) + 1
						Exit For
					End If
				Next J
			Next I
			' Rejects a total width over 232, or a report that has no field apart from the four
			' codes excluded above.
			If FldLen > 232 Then
				ErrMess(31, "", "", 0)
				Exit Sub
			End If
			If Flnd = False Then
				ErrMess(72, "", "", 0)
				Exit Sub
			End If
		End If
		TbVal = False
		
		On Error GoTo L0
		FixSql(Sql)
		MisCon.Execute(Sql, , ADODB.CommandTypeEnum.adCmdText)
		On Error GoTo 0
		If TbVal = False Then
			Me.Close()
		End If
		
        Exit Sub
L0:
		' This error number gets message 7, and TbVal keeps the form open; Resume Next continues
		' after Execute.
		If Err.Number = -2147217900 Then
			ErrMess(7, "", "", 0)
			TbVal = True
		Else
			MsgBox(Err.Number & " " & Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ !!!")
		End If
        Resume Next
    End Sub
	
	
	Private Sub LoadData()
		
		' Copy mode leaves the code blank so a new one must be entered.
		If Ergasia(23) <> 4 Then Rcode.Text = Trim(AdoRslt.Fields(0).Value)
		Rper.Text = Trim(AdoRslt.Fields(1).Value)
		Rtitle.Text = Trim(AdoRslt.Fields(2).Value)
		Rsort.SelectedIndex = AdoRslt.Fields(3).Value
		For I = 0 To 19
			Fcods(I) = Mid(AdoRslt.Fields(4).Value, I * 4 + 1, 4)
			Rflds(I).Text = GetFldPer(Mid(AdoRslt.Fields(4).Value, I * 4 + 1, 4))
		Next I
		CheckKins()
	End Sub
	
	
	Private Sub FixSql(ByRef Sql As String)
		Dim FldStr As String = ""
		
		If Ergasia(23) <> 3 Then
			For I = 0 To 19
				' Pads each code to 4 characters so the stored string keeps the layout LoadData
				' reads; an empty slot becomes four spaces, giving 80 characters in all.
				FldStr = FldStr & Fcods(I) & New String(" "c, 4 - Len(Fcods(I)))
			Next I
		End If
		Select Case Ergasia(23)
			Case 1, 4
				' Quotes are doubled, an empty title is stored as a single space, and Rsort is
				' stored as its list index.
				Sql = "Insert Into Report (Rcode,Rper,Rtitle,Rsort,Rflds) Values ('" & Replace(Rcode.Text, "'", "''") & "','" & Replace(Rper.Text, "'", "''") & "','" & IIf(Rtitle.Text <> "", Replace(Rtitle.Text, "'", "''"), " ") & "'," & Rsort.SelectedIndex & ",'" & FldStr & "')"
			Case 2
				Sql = "Update Report Set Rper='" & Replace(Rper.Text, "'", "''") & "',Rtitle='" & IIf(Rtitle.Text <> "", Replace(Rtitle.Text, "'", "''"), " ") & "',Rsort=" & Rsort.SelectedIndex & ",Rflds='" & FldStr & "' Where Rcode='" & Replace(Rcode.Text, "'", "''") & "'"
			Case 3
				Sql = "Delete From Report Where Rcode='" & Replace(Rcode.Text, "'", "''") & "'"
		End Select
	End Sub
	

	Private Sub CheckKins()
		
		KinData = False
		For I = 0 To 19
			' Compares the codes as strings, which follows numeric order because each code has
			' exactly four digits.
			If (Fcods(I) >= "0086" And Fcods(I) <= "0135") Or (Fcods(I) >= "0145" And Fcods(I) <= "0146") Or Fcods(I) = "0138" Or Fcods(I) = "0139" Then KinData = True
		Next I
		' Applies the sort rule again, since KinData may have changed.
		Rsort_Leave(Rsort, New System.EventArgs())
	End Sub
	
	
	Private Sub LoadHelp()
		
		HlpFlName = "RepDt"
		HlpScrName = "Διαχείριση Reports"
		' Sets the help globals, then opens HelpEdit when MasterCode is set and HelpShow
		' otherwise.
		If MasterCode Then
			HelpEdit.MdiParent = Main
			HelpEdit.Show()
		Else
			HelpShow.MdiParent = Main
			HelpShow.Show()
		End If
	End Sub
	
End Class
