' A date-entry dialog that opens on today's date. The date can be typed or taken from a calendar
' dialog, and on leaving the field the text is checked by FixDate. Saving turns the field into
' Sdate, passes its year to Lbprog.LoadParam and closes the form. Escape closes without saving.
' F10, Enter, Up and Down check the field and then save, in that order.
Option Strict Off
Option Explicit On

Public Class DateDt
    Inherits System.Windows.Forms.Form
    Dim I As Short

    Private Sub Cal_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Cal.Click
        Lbcalendar.ShowDialog()
        ' Wdate is read only after the calendar dialog has closed, so the field shows whatever
        ' value it holds at that moment.
        DateFld.Text = Wdate
    End Sub

	Private Sub DateFld_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DateFld.Enter
		DateFld.SelectionStart = 0
		DateFld.SelectionLength = DateFld.MaxLength
	End Sub

	Private Sub DateFld_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DateFld.Leave
		Dim strDate As String
		strDate = Trim(DateFld.Text)
		' Non-empty text that FixDate rejects is cleared. Empty text stays empty, so the field
		' ends up either blank or accepted by FixDate.
		If strDate <> "" And Not FixDate(strDate) Then strDate = ""
		DateFld.Text = strDate
	End Sub

	Public Sub DateDt_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
		DateFld.Focus()
	End Sub

	Public Sub ExitBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ExitBut.Click
		Dispose()
	End Sub

	Private Sub ForAll_Click(ByVal sender As Object, ByVal e As EventArgs)
		Dim ctrl As Control
		ctrl = sender
		If Strings.Left(sender.Name, 4) <> "Find" And Not TypeOf sender Is Button Then Activate()
	End Sub
	Private Sub Frm_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Click
		Activate()
	End Sub

	Private Sub DateDt_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim ctrlList As New List(Of Control)
		Dim ctrl As Control = GetNextControl(Me, True)
		ctrlList.Add(ctrl)
		'list all the controls in the form
		While ctrl IsNot Nothing
			ctrl = Me.GetNextControl(ctrl, True)
			If ctrl IsNot Nothing Then ctrlList.Add(ctrl)
		End While
		' Each control found in tab order gets ForAll_Click, so a click on a control that is not a
		' button and whose name does not begin with "Find" activates this form.
		For Each ctrl In ctrlList
			AddHandler ctrl.Click, AddressOf ForAll_Click
		Next
		' Centres the form in MainClWid by MainClHei. For example, a width of 800 and a form 300
		' wide give Left = 250.
		Left = CInt((MainClWid - Width) / 2)
		Top = CInt((MainClHei - Height) / 2)
		FixColors(Me)
		DateFld.AutoSize = False
		DateFld.Height = 18
		DateFld.Text = Format(Now, "dd/MM/yyyy")
	End Sub

	Public Sub SaveBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SaveBut.Click
		' Blank or unparseable text falls back to today's date.
		If Not IsDate(DateFld.Text) Then
			Sdate = CDate(Format(Now, "dd/MM/yyyy"))
		Else
			Sdate = CDate(DateFld.Text)
		End If
		Lbprog.LoadParam(Year(Sdate))
		Dispose()
	End Sub

	Public Sub DateDt_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode

		Select Case KeyCode
			Case System.Windows.Forms.Keys.Escape
				eventArgs.Handled = True
				ExitBut_Click(ExitBut, New System.EventArgs())
			Case System.Windows.Forms.Keys.F10, System.Windows.Forms.Keys.Enter, System.Windows.Forms.Keys.Down, System.Windows.Forms.Keys.Up
				eventArgs.Handled = True
				' Leave runs first so the typed text is checked by FixDate before Save parses it.
				DateFld_Leave(DateFld, New System.EventArgs())
				SaveBut_Click(SaveBut, New System.EventArgs())
				KeyCode = 0
		End Select
	End Sub
End Class
