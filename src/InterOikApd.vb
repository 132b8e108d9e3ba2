' Reads the export file named by FlExtName and summarises it: three totals come from fixed columns
' of its first line, and the later lines starting with "2" are counted. The four figures fill the
' Ssum boxes, and the stored code and password fill the login fields. InterApdIka then opens
' modally. Closing this form deletes the file.
Option Strict Off
Option Explicit On
Partial Public Class InterOikApd
	Inherits System.Windows.Forms.Form
	
	Dim Buffer As String
	''' <summary>
	''' Sums(0) to Sums(2) hold first-line totals and Sums(3) holds the record count.
	''' </summary>
	Dim Sums(3) As Long
	Dim I As Short
	Dim FldCnt As Short
	
	Private Sub ExitBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ExitBut.Click
		Me.Close()
	End Sub
	
	
	Private Sub InterOikApd_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
		' The file is deleted on every close, including Escape and error paths.
		Kill(FlExtName)
	End Sub
	
	
	Private Sub FileName_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles FileName.Enter
		FileName.SelectionStart = 0
		FileName.SelectionLength = Len(FileName.Text)
	End Sub
	
	Private Sub InterOikApd_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
		Dim KeyAscii As Short = eventArgs.KeyCode
		' 27 is the Escape key code.
		If KeyAscii = 27 Then
			eventArgs.Handled = True
			Me.Close()
		End If
	End Sub
	
	Private Sub InterOikApd_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		CountCtrls(Me, FldCnt)
		FileName.Text = FlExtName
		ToolTip1.SetToolTip(FileName, "Πατήστε CTRL-C για αντιγραφή του αρχείου καί CTRL-V για επικόλληση στην σελίδας του ΙΚΑ στο πεδίο Αρχείο προς αποστολή")
		Me.Top = CInt((MainClHei - Me.Height) / 2)
		Me.Left = CInt((MainClWid - Me.Width) / 2)
		SendData()
	End Sub
	
	Private Sub SendData()
		On Error GoTo Errori
		OikApd = True
		UserName.Text = OikIcode
		PassWord.Text = OikIpass
		FileOpen(1, FlExtName, OpenMode.Input, OpenAccess.Read, OpenShare.Shared)
		Buffer = New String(CChar(" "), 614)
		Buffer = LineInput(1)
		' Mid is 1-based, so this reads characters 548 to 555. A blank or short field gives 0
		' through Val.
		Sums(0) = Val(Mid(Buffer, 548, 8))
		Sums(1) = Val(Mid(Buffer, 536, 12))
		Sums(2) = Val(Mid(Buffer, 556, 12))
		Sums(3) = 0
		Do Until EOF(1)
			Buffer = LineInput(1)
			If Microsoft.VisualBasic.Left(Buffer, 1) = "2" Then
				Sums(3) = Sums(3) + 1
			End If
		Loop 
		FileClose(1)
		Ssum(0).Text = CStr(Sums(0))
		' Amounts are held in hundredths, so 123456 displays as 1,234.56.
		Ssum(1).Text = Format(Sums(1) / 100, "###,###0.00")
		Ssum(2).Text = Format(Sums(2) / 100, "###,###0.00")
		Ssum(3).Text = CStr(Sums(3))
		InterApdIka.ShowDialog()
		GoTo Telos
Errori: 
		MsgBox(Err.Description, MsgBoxStyle.Exclamation)
		' Resume clears the error state before the cleanup closes file 1.
		Resume Kleise
Kleise: 
		On Error Resume Next
		FileClose(1)
Telos: 
		On Error GoTo 0
	End Sub
End Class
