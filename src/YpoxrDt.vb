' Inserts, updates, deletes or copies one row of the Ypoxr table, keyed by Ccode and Yafm,
' according to the mode held in Ergasia(31). Load fills the controls from the row picked by
' Gcode(43), or with zero defaults when inserting. SaveBut_Click then builds the matching SQL text
' from the controls, runs it on MisCon and closes the form. Amounts show on screen as decimal text
' and are stored as whole hundredths. KeyDown drives Enter and arrow navigation through Lbmodule,
' and DatChng, set by typing, makes closing ask for confirmation until a save clears it.
Option Strict Off
Option Explicit On

Imports ADODB
Imports Microsoft.VisualBasic.Compatibility
Imports VB = Microsoft.VisualBasic

Public Class YpoxrDt
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Used only inside Load to read the existing row; it is closed there and released on closing.
	''' </summary>
	Dim AdoRslt As New Recordset
	
	''' <summary>
	''' Last key code seen by KeyDown, left at zero when that handler consumed the key.
	''' </summary>
	Dim KeyPr As Short
	
	Dim I As Byte
	''' <summary>
	''' Number of controls counted by CountCtrls, passed to Lbmodule so navigation knows where the
	''' sequence ends.
	''' </summary>
	Dim FldCnt As Short
	
	''' <summary>
	''' Window slot from FindNextWind; 255 means no slot, so the form is centred and no slot is
	''' cleared on closing.
	''' </summary>
	Dim Pos As Byte
	''' <summary>
	''' False while a combo's list is dropped down, so Up and Down move through the list instead of
	''' between fields.
	''' </summary>
	Dim KeysEnable As Boolean
	''' <summary>
	''' Set by typed letters or digits and cleared by SaveBut_Click; while true, closing asks for
	''' confirmation.
	''' </summary>
	Dim DatChng As Boolean
	
	''' <summary>
	''' Doubles every single quote so text can sit inside a quoted SQL literal, e.g. a'b becomes
	''' a''b.
	''' </summary>
	Private Function SqlTxt(ByVal Txt As String) As String
		Return Replace(Txt, "'", "''")
	End Function
	
	Private Sub Yafm_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Yafm.Leave
		
		Dim Afmuo As String = Yafm.Text
		Lbmodule.CheckAfm(Afmuo, True)
		
	End Sub
	
	Private Sub Yamka_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Yamka.Enter
		
		Yamka.SelectionStart = 0
		Yamka.SelectionLength = Yamka.MaxLength
		
	End Sub
	
	Private Sub YpoxrDt_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
		
		If Me.WindowState = System.Windows.Forms.FormWindowState.Minimized Then
			'As Minimized
		End If
		
	End Sub
	
	Private Sub ForAll_Click(ByVal sender As Object, ByVal e As System.EventArgs)
		' Clicking any control brings the form forward, except buttons and controls whose name
		' starts with Find.
		If VB.Left(sender.Name, 4) <> "Find" And Not (TypeOf (sender) Is System.Windows.Forms.Button) Then Me.Activate()
	End Sub
	Private Sub Frm_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Click
		Me.Activate()
	End Sub
	
	Private Sub YpoxrDt_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		
		On Error GoTo L0
		
		' Walks the controls in tab order with GetNextControl so that every nested control, not
		' only direct children, gets the shared click handler.
		Dim frmControls As New List(Of Control)
		Dim c As Control = Me.GetNextControl(Me, True)
		frmControls.Add(c)
		Do Until c Is Nothing
			c = Me.GetNextControl(c, True)
			If c IsNot Nothing Then
				frmControls.Add(c)
			End If
		Loop
		For Each c In frmControls
			AddHandler c.Click, AddressOf ForAll_Click
		Next
		
		KeyPr = 0
		KeysEnable = True
		DatChng = False
		
		CountCtrls(Me, FldCnt)
		
		FindNextWind(False, Pos)
		If Pos = 255 Then
			' With no saved slot, the form is centred in the main client area.
			Me.Left = (MainClWid - Me.Width) / 2
			Me.Top = (MainClHei - Me.Height) / 2
		Else 
			Me.Left = VB6.TwipsToPixelsX(WinPos(1, Pos).Left)
			Me.Top = VB6.TwipsToPixelsY(WinPos(1, Pos).Top)
		End If
		
		FixColors(Me)
		
		Select Case Ergasia(31)
			Case 1
				SaveBut.Text = "Εισαγωγή"
			Case 2
				SaveBut.Text = "Μεταβολή"
			Case 3
				SaveBut.Text = "Διαγραφή"
			Case 4
				SaveBut.Text = "Αντιγραφή"
		End Select
		
		Me.Text = SaveBut.Text & " Υπόχρεου"
		
		' When Scomp is set, the company code is filled in and LoadFrmComp runs before any row is
		' read.
		If Scomp <> "" Then
			Ccode.Text = Scomp
			LoadFrmComp(Me, Ccode.Text, Cepon.Text)
		End If
		
		If Ergasia(31) <> 1 Then
			
			' Gcode(43) packs the key: characters 1 to 10 hold the trimmed company code and
			' characters 11 to 24 hold Yafm.
			AdoRslt.Open("Select * From Ypoxr Where Ccode='" & SqlTxt(Trim(Mid(Gcode(43), 1, 10))) & "' And Yafm='" & SqlTxt(Mid(Gcode(43), 1 + 10, 14)) & "'", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
			If AdoRslt.RecordCount > 0 Then
				' Modes 4 and 5 copy the record's fields into the form, all but the tax number, which
				' is part of the key and is typed anew for the copy.
					If Ergasia(31) <> 4 And Ergasia(31) <> 5 Then
						Yafm.Text = Trim(AdoRslt.Fields(1).Value)
					End If
					Yepon.Text = Trim(AdoRslt.Fields(2).Value)
					Ytekna.Text = AdoRslt.Fields(3).Value
					Yamka.Text = Trim(AdoRslt.Fields(4).Value)
					If AdoRslt.Fields(5).Value <> 99 Then YeidApod(0).SelectedIndex = AdoRslt.Fields(5).Value
					YeidApod(0).SelectedIndex = -1
					YeidApod(1).SelectedIndex = -1
					YeidApod(2).SelectedIndex = -1
					If AdoRslt.Fields(5).Value <> 99 Then
						YeidApod(0).SelectedIndex = AdoRslt.Fields(5).Value
					End If
					If AdoRslt.Fields(18).Value <> 99 Then
						YeidApod(1).SelectedIndex = AdoRslt.Fields(18).Value
					End If
					If AdoRslt.Fields(22).Value <= 11 Then
						YeidApod(2).SelectedIndex = AdoRslt.Fields(22).Value
					End If
					For I = 0 To 11
						' Stored amounts are whole hundredths; a stored value of 123450 displays
						' as 1,234.50 in the format's pattern.
						Yposo(I).Text = Format(AdoRslt.Fields(I + 6).Value / 100, "###,##0.00")
					Next 
					Yxora.SelectedIndex = AdoRslt.Fields(19).Value
					Yfmy.Text = Format(AdoRslt.Fields(21).Value / 100, "###,##0.00")
			Else 
				ErrMess(8, "", "", 0)
				' The close is posted with BeginInvoke so that it runs after Load has returned,
				' not from inside it.
				Me.BeginInvoke(New MethodInvoker(AddressOf Me.Close))
			End If
			AdoRslt.Close()
		Else 
			' Insert mode starts with zero amounts and the first item in each combo.
			For I = 0 To 11
				Yposo(I).Text = "0,00"
			Next 
			YeidApod(0).SelectedIndex = 0
			YeidApod(1).SelectedIndex = 0
			YeidApod(2).SelectedIndex = 0
			Ytekna.Text = "0"
			Yxora.SelectedIndex = 0
			Yfmy.Text = "0,00"
		End If
		
		' Yafm is part of the key, so it can be typed only when a new row is made (mode 1, or 4
		' and above); update and delete work on the loaded key.
		Yafm.Enabled = Ergasia(31) = 1 Or Ergasia(31) >= 4
		
		On Error GoTo 0
		Exit Sub
L0: 
		MsgBox(Err.Number & " " & Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ !!!")
		' After an error the message is shown and loading goes on with the next statement, so the
		' form may open partly filled.
		Resume Next
	End Sub
	Private Sub ExitBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ExitBut.Click
		
		Me.Close()
		
	End Sub
	
	
	Private Sub YpoxrDt_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		
		' Only Latin letters, Greek letters and digits count as a change; other keys, such as
		' Backspace, do not set DatChng.
		If (Chr(KeyAscii) >= "A" And Chr(KeyAscii) <= "Z") Or (Chr(KeyAscii) >= "a" And Chr(KeyAscii) <= "z") Or (Chr(KeyAscii) >= "Α" And Chr(KeyAscii) <= "Ω") Or (Chr(KeyAscii) >= "α" And Chr(KeyAscii) <= "ω") Or (Chr(KeyAscii) >= "0" And Chr(KeyAscii) <= "9") Then
			DatChng = True
		End If
		
		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	
	
	Private Sub YpoxrDt_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		
		
		Select Case KeyCode
			Case System.Windows.Forms.Keys.Return
				eventArgs.Handled = True
				' Return always moves to the next field and turns arrow navigation back on, even
				' when a combo list was open.
				Lbmodule.KeyDown(Me, FldCnt, ActiveControl.TabIndex, True)
				KeyCode = 0
				KeysEnable = True
			Case System.Windows.Forms.Keys.Up
				If KeysEnable Then
					eventArgs.Handled = True
					Lbmodule.KeyUp(Me, FldCnt, ActiveControl.TabIndex, True)
					KeyCode = 0
				End If
			Case System.Windows.Forms.Keys.Down
				If KeysEnable Then
					eventArgs.Handled = True
					Lbmodule.KeyDown(Me, FldCnt, ActiveControl.TabIndex, True)
					KeyCode = 0
				End If
			Case System.Windows.Forms.Keys.Escape
				'πλήκτρο Escape
				eventArgs.Handled = True
				' Escape goes through ExitBut_Click, so the unsaved-change prompt in FormClosing
				' still applies.
				ExitBut_Click(ExitBut, New System.EventArgs())
			Case System.Windows.Forms.Keys.F10
				eventArgs.Handled = True
				SaveBut_Click(SaveBut, New System.EventArgs())
				KeyCode = 0
		End Select
		
		KeyPr = KeyCode
		
	End Sub
	
	Private Sub YpoxrDt_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
		
		If DatChng Then
			If MsgBox("Πιθανόν έγιναν αλλαγές στην εγγραφή.Θέλετε να κλείσετε την εργασία;", MsgBoxStyle.Information + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "ΠΡΟΣΟΧΗ") = MsgBoxResult.No Then
				eventArgs.Cancel = True
				Exit Sub
			End If
		End If
		
		' Zeroes the coordinates of this form's window slot.
		If Pos <> 255 Then
			WinPos(1, Pos).Top = 0
			WinPos(1, Pos).Left = 0
		End If
		
		AdoRslt = Nothing
		
	End Sub
	
	Private Sub SaveBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SaveBut.Click
		
		' F10 calls this handler directly, so the Enabled check stops a save through the key when
		' the button is disabled.
		If Not SaveBut.Enabled Then Exit Sub
		' Delete needs no field check; every other mode needs the key, Yepon and all twelve
		' amounts to be non-blank.
		If Ergasia(31) <> 3 Then
			If Trim(Ccode.Text) = "" Or Trim(Yafm.Text) = "" Or Trim(Yepon.Text) = "" Or Trim(Yposo(0).Text) = "" Or Trim(Yposo(1).Text) = "" Or Trim(Yposo(2).Text) = "" Or Trim(Yposo(3).Text) = "" Or Trim(Yposo(4).Text) = "" Or Trim(Yposo(5).Text) = "" Or Trim(Yposo(6).Text) = "" Or Trim(Yposo(7).Text) = "" Or Trim(Yposo(8).Text) = "" Or Trim(Yposo(9).Text) = "" Or Trim(Yposo(10).Text) = "" Or Trim(Yposo(11).Text) = "" Then
				ErrMess(11, "", "", 0)
				Exit Sub
			End If
		End If
		
		Dim ExitFlg As Boolean = False
		
		' Cleared before the SQL runs so that the Close at the end does not prompt about unsaved
		' changes.
		DatChng = False
		
		On Error GoTo L0
		
		Select Case Ergasia(31)
			Case 1, 4, 5
				
				' Each amount is multiplied by 100 and rounded by CLng to a whole number, e.g.
				' text 12,50 under a comma-decimal culture becomes 1250. YxoraStr gets the first
				' two characters of the selected country item.
				MisCon.Execute("Insert Into Ypoxr (Ccode,Yafm,Yepon,Ytekna,Yamka,YeidApod,YeidApod2,Yposo,Yposo2,Yposo3,Yposo4,Yposo5,Yposo6,Yposo7,Yposo8,Yposo9,Yposo10,Yposo11,Yposo12,YxoraNo,YxoraStr,Yfmy,YeidApod3) Values ('" & SqlTxt(Ccode.Text) & "','" & SqlTxt(Yafm.Text) & "','" & SqlTxt(Yepon.Text) & "'," & VB.Val(Ytekna.Text) & ",'" & SqlTxt(Yamka.Text) & "'," & YeidApod(0).SelectedIndex & "," & YeidApod(1).SelectedIndex & "," & CLng(Yposo(0).Text * 100) & "," & CLng(Yposo(1).Text * 100) & "," & CLng(Yposo(2).Text * 100) & "," & CLng(Yposo(3).Text * 100) & "," & CLng(Yposo(4).Text * 100) & "," & CLng(Yposo(5).Text * 100) & "," & CLng(Yposo(6).Text * 100) & "," & CLng(Yposo(7).Text * 100) & "," & CLng(Yposo(8).Text * 100) & "," & CLng(Yposo(9).Text * 100) & "," & CLng(Yposo(10).Text * 100) & "," & CLng(Yposo(11).Text * 100) & "," & Yxora.SelectedIndex & ",'" & VB.Left(VB6.GetItemString(Yxora, Yxora.SelectedIndex), 2) & "'," & CLng(Yfmy.Text * 100) & "," & YeidApod(2).SelectedIndex & ")", , CommandTypeEnum.adCmdText)
			Case 2
				' Ccode and Yafm appear only in the Where clause, so an update never changes the
				' key of the row.
				MisCon.Execute("Update Ypoxr Set Yepon='" & SqlTxt(Yepon.Text) & "',Ytekna=" & VB.Val(Ytekna.Text) & ",Yamka='" & SqlTxt(Yamka.Text) & "',YeidApod=" & YeidApod(0).SelectedIndex & ",YeidApod2=" & YeidApod(1).SelectedIndex & ",YeidApod3=" & YeidApod(2).SelectedIndex & ",Yposo=" & CLng(Yposo(0).Text * 100) & ",Yposo2=" & CLng(Yposo(1).Text * 100) & ",Yposo3=" & CLng(Yposo(2).Text * 100) & ",Yposo4=" & CLng(Yposo(3).Text * 100) & ",Yposo5=" & CLng(Yposo(4).Text * 100) & ",Yposo6=" & CLng(Yposo(5).Text * 100) & ",Yposo7=" & CLng(Yposo(6).Text * 100) & ",Yposo8=" & CLng(Yposo(7).Text * 100) & ",Yposo9=" & CLng(Yposo(8).Text * 100) & ",Yposo10=" & CLng(Yposo(9).Text * 100) & ",Yposo11=" & CLng(Yposo(10).Text * 100) & ",Yposo12=" & CLng(Yposo(11).Text * 100) & ",YxoraNo=" & Yxora.SelectedIndex & ",YxoraStr='" & VB.Left(VB6.GetItemString(Yxora, Yxora.SelectedIndex), 2) & "',Yfmy=" & CLng(Yfmy.Text * 100) & " Where Ccode='" & SqlTxt(Ccode.Text) & "' And Yafm='" & SqlTxt(Yafm.Text) & "'", , CommandTypeEnum.adCmdText)
				
			Case 3
				MisCon.Execute("Delete From Ypoxr Where Ccode='" & SqlTxt(Ccode.Text) & "' And Yafm='" & SqlTxt(Yafm.Text) & "'", , CommandTypeEnum.adCmdText)
		End Select
		
		On Error GoTo 0
		
		If Not ExitFlg Then Close()
		Exit Sub
L0: 
		' For this error number message 7 is shown and ExitFlg keeps the form open; for any other
		' error the message box is shown, execution resumes and the form still closes.
		If Err.Number = -2147217900 Then
			ErrMess(7, "", "", 0)
			ExitFlg = True
		Else 
			MsgBox(Err.Number & " " & ErrorToString(), MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ !!!")
		End If
		Resume Next
	End Sub
	
	Private Sub YeidApod_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles YeidApod.Leave
		KeysEnable = True
	End Sub
	
	Private Sub YeidApod_DropDown(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles YeidApod.DropDown
		' While the list is open, KeyDown leaves Up and Down to the combo; Leave turns them back
		' on.
		KeysEnable = False
	End Sub
	
	Private Sub Yposo_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Yposo.Enter
		Dim Index As Short = Yposo.GetIndex(eventSender)
		
		Yposo(Index).SelectionStart = 0
		Yposo(Index).SelectionLength = Yposo(Index).MaxLength
		
	End Sub
	
	Private Sub Yposo_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Yposo.Leave
		Dim Index As Short = Yposo.GetIndex(eventSender)
		
		' Each amount box is passed to FixNumTxt with 2 and True when it loses focus; Save later
		' multiplies this text by 100, so it must convert to a number.
		FixNumTxt(Yposo(Index), 2, True)
	End Sub
	
	
	Private Sub Ytekna_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ytekna.Enter
		
		Ytekna.SelectionStart = 0
		Ytekna.SelectionLength = Ytekna.MaxLength
		
	End Sub
	
	Private Sub Ytekna_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ytekna.Leave
		
		' The children count goes to FixNumTxt with 0 and False; Save reads it with Val, so text
		' that is not a number is stored as 0.
		FixNumTxt(Ytekna, 0, False)
		
	End Sub
	
	
	Private Sub Yxora_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Yxora.Leave
		
		KeysEnable = True
		
	End Sub
	Private Sub Yxora_DropDown(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Yxora.DropDown
		
		KeysEnable = False
		
	End Sub
	
	Private Sub Yfmy_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Yfmy.Enter
		
		Yfmy.SelectionStart = 0
		Yfmy.SelectionLength = Yfmy.MaxLength
		
	End Sub
	
	Private Sub Yfmy_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Yfmy.Leave
		
		FixNumTxt(Yfmy, 2, False)
		
	End Sub
End Class
