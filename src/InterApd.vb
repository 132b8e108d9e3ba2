' Shows the export file's path for the user to copy, then reads that fixed-width file. It takes
' three totals from the first line and counts the lines that start with "2". It shows these in
' Ssum and opens one of two dialogs depending on EntTeka. Closing the form stops Tmr and deletes
' the file.
Option Strict Off
Option Explicit On
Public Class InterApd
	Inherits System.Windows.Forms.Form
	Dim Buffer As String
	Dim Sums(3) As Long
	Dim FldCnt As Short
	Private Sub ExitBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ExitBut.Click
		Me.Close()
	End Sub
	
	Private Sub InterApd_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
		Tmr.Enabled = False
		' Deletes the file on every close, so it cannot be sent again from this form.
		Kill(FlExtName)

		MyBase.Dispose()
		
	End Sub
	
	Private Sub FileName_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles FileName.Enter
		FileName.SelectionStart = 0
		FileName.SelectionLength = Len(FileName.Text)
	End Sub
	
	Private Sub InterApd_KeyDown(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		If KeyCode = System.Windows.Forms.Keys.Escape Then
			eventArgs.Handled = True
			Me.Close()
		End If
	End Sub
	
	Private Sub InterApd_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		FileName.Text = FlExtName
		CountCtrls(Me, FldCnt)
		ToolTip1.SetToolTip(FileName, "Πατήστε CTRL-C για αντιγραφή του αρχείου καί CTRL-V για επικόλληση στην σελίδας του ΙΚΑ στο πεδίο Αρχείο προς αποστολή")
		' Places the form centred horizontally and a third of the way down.
		Me.Top = CInt((MainClHei - Me.Height) / 3)
		Me.Left = CInt((MainClWid - Me.Width) / 2)
		SendData()
	End Sub
	
	Private Sub SendData()
		Dim FileErr As Boolean = False
		' Any file error sets FileErr and resumes at the next statement, which ends the counting
		' loop.
		On Error GoTo nofl
		OikApd = False
		UserName.Text = IkaCode
		PassWord.Text = IkaPass
		FileOpen(1, FlExtName, OpenMode.Input, OpenAccess.Read, OpenShare.Shared)
		Buffer = New String(" "c, 414)
		Buffer = LineInput(1)
		' Mid is 1-based, so the totals come from columns 337–344, 345–356 and 357–368.
		Sums(0) = Val(Mid(Buffer, 337, 8))
		Sums(1) = Val(Mid(Buffer, 345, 12))
		Sums(2) = Val(Mid(Buffer, 357, 12))
		Sums(3) = 0
		Do Until FileErr OrElse EOF(1)
			Buffer = LineInput(1)
			If Strings.Left(Buffer, 1) = "2" Then
				Sums(3) = Sums(3) + 1
			End If
		Loop 
		FileClose(1)
		Ssum(0).Text = CStr(Sums(0))
		' Amounts are stored in hundredths, so 123456 is shown as 1,234.56.
		Ssum(1).Text = Format(Sums(1) / 100, "###,###0.00")
		Ssum(2).Text = Format(Sums(2) / 100, "###,###0.00")
		Ssum(3).Text = CStr(Sums(3))
		If Not EntTeka Then
			InterApdIka.ShowDialog()
		Else
			InterTekaIka.ShowDialog()
		End If
		GoTo done
		
nofl: 
		FileErr = True
		Resume Next
done: 
		On Error GoTo 0
	End Sub
End Class
