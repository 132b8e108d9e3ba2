Option Strict Off
Option Explicit On
Partial Public Class KinExoda
	Inherits System.Windows.Forms.Form
	
	
    Dim I As Byte 'Δείκτες
	Dim FldCnt As Short 'Μετρητής πεδίων
	
	Private Sub ExitBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ExitBut.Click
		Me.Dispose()
	End Sub
	
	Private Sub ForAll_Click(ByVal sender As Object, ByVal e As System.EventArgs)
		If Microsoft.VisualBasic.Left(sender.Name, 4) <> "Find" And Not TypeOf sender Is System.Windows.Forms.Button Then
			Me.Activate()
		End If
	End Sub
	
	Private Sub Frm_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Click
		Me.Activate()
	End Sub
	
	Private Sub KinExoda_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		'==================================================================
		'Διαδικασία_Load της κινήσεων έξοδα εργαζομένων
		'==================================================================
		
		Dim ctlTmp As New List(Of System.Windows.Forms.Control)
		' Get the first Control in the form.
		Dim ctlThis As System.Windows.Forms.Control = GetNextControl(Me, True)
		ctlTmp.Add(ctlThis)
		' Get the remaining Controls in the form.
		Do Until ctlThis Is Nothing
			
			ctlThis = GetNextControl(ctlThis, True)
			If Not ctlThis Is Nothing Then ctlTmp.Add(ctlThis)
			
		Loop 
		
		For Each ctl As System.Windows.Forms.Control In ctlTmp
			AddHandler ctl.Click, AddressOf ForAll_Click
		Next ctl
		
		
		
		Call FixColors(Me) 'Μετατροπή των χρωμάτων
		Call CountCtrls(Me, FldCnt) 'Μετρητής των πεδίων-Υπόδειξη επόμενου
		Me.Left = (MainClWid - Me.Width) / 2 'Μέση οθόνης οριζόντια
		Me.Top = (MainClHei - Me.Height) / 2 'Μέση οθόνης κατακόρυφα
		
		'-----------------------------
		'Γέμισμα οθόνης και προνόμια
		'-----------------------------
		For I = 0 To 4
			Lbl(I).Text = GlParam.Exoda(I)
			' Wexodo holds cents, so 123456 is shown as 1234.56, with the current culture's group
			' and decimal separators.
			Exodo(I).Text = Format((Wexodo(I) / 100), "#,###,##0.00")
			' Kinds with an empty parameter name stay visible but cannot be edited.
			Exodo(I).Enabled = GlParam.Exoda(I) <> ""
		Next I
	End Sub
	
	Private Sub SaveBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SaveBut.Click
		'Περνάει από την οθόνη πρός τις δηλώσεις
		For I = 0 To 4
			' Amounts are stored in cents, so "12.34" is saved as 1234. A box not yet left (F10
			' saves from inside it) is first fixed as its Leave does, so an empty box counts as 0.
			' Disabled boxes still hold their loaded value, so they are saved unchanged.
			If Not IsNumeric(Exodo(I).Text) Then Call FixNumTxt(Exodo(I), 2, True)
			Wexodo(I) = CDbl(Exodo(I).Text) * 100
		Next I
		' Saving also closes and disposes the form.
		Call ExitBut_Click(ExitBut, New System.EventArgs()) 'Εδώ επιστρέφουν όλα
	End Sub
	
	Private Sub Exodo_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Exodo.Enter
		Dim Index As Short = Exodo.GetIndex(eventSender)
		Exodo(Index).SelectionStart = 0
		' MaxLength (10) covers the whole text, so typing replaces the old amount.
		Exodo(Index).SelectionLength = Exodo(Index).MaxLength
	End Sub
	
	Private Sub Exodo_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Exodo.Leave
		Dim Index As Short = Exodo.GetIndex(eventSender)
		Call FixNumTxt(Exodo(Index), 2, True)
	End Sub
	
	Private Sub KinExoda_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
		'================================================================
		'Keydown της κινήσεων έξοδα εργαζομένων
		'================================================================
		Dim KeyCode As Short = eventArgs.KeyCode
		
		Select Case KeyCode
			Case System.Windows.Forms.Keys.Enter
				' KeyPreview lets the form see the key first, and Handled stops it from reaching
				' the focused box.
				eventArgs.Handled = True
				Call Lbmodule.KeyDown(Me, FldCnt, Me.ActiveControl.TabIndex, True): KeyCode = 0
			Case System.Windows.Forms.Keys.Down
				eventArgs.Handled = True
				Call Lbmodule.KeyDown(Me, FldCnt, Me.ActiveControl.TabIndex, True): KeyCode = 0
			Case System.Windows.Forms.Keys.Up
				eventArgs.Handled = True
				Call Lbmodule.KeyUp(Me, FldCnt, Me.ActiveControl.TabIndex, True): KeyCode = 0
			Case System.Windows.Forms.Keys.Escape
				eventArgs.Handled = True
				Call ExitBut_Click(ExitBut, New System.EventArgs())
			Case System.Windows.Forms.Keys.F10
				eventArgs.Handled = True
				Call SaveBut_Click(SaveBut, New System.EventArgs())
		End Select
	End Sub
End Class
