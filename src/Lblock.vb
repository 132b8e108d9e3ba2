' Shows a challenge code and checks the user's typed response against a value computed at the same
' moment. Activation builds the challenge and the expected response from the clock, the date, the
' version and serial settings and the company count. Save compares the input with that stored
' value. A match reloads the application settings and closes the form; a mismatch clears the
' input.
Option Strict Off
Option Explicit On
Partial Public Class Lblock
	Inherits System.Windows.Forms.Form
	
	'========================================================================================
	Const ApplNum As Integer = 19681959
	'========================================================================================
	Dim Cod As Double
	Dim I As Short
	''' <summary>
	''' Set from the company row count on each activation and appended to the displayed challenge.
	''' </summary>
	Dim CompNo As Short
	
	'UPGRADE_WARNING: Event Lblock.Activate may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
	Public Sub Lblock_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
		Dim Scod As Object
		Dim YpDate As String
		Dim Rs As ADODB.Recordset
		
		Rs = New ADODB.Recordset
		Me.Left = CInt((Lbmodule.MainClWid - Me.Width) / 2)
		Me.Top = CInt((Lbmodule.MainClHei - Me.Height) / 2)
		
		FixColors(Me)
		PrgNew.AutoSize = False
		PrgNew.Height = 18
		
		CompNo = 0
		' A null count leaves CompNo at zero.
		Rs.Open("Select Count(*) From Company", Lbmodule.MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
		If Not IsDBNull(Rs.Fields(0).Value) Then
			CompNo = Rs.Fields(0).Value
		End If
		Rs.Close()
		PrgNew.Focus()
		
		' Both settings must be non-blank; otherwise no challenge is shown and Cod keeps its
		' previous value.
		If Trim(Lbmodule.Appl.PrgVer) <> "" And Trim(Lbmodule.Appl.SerialNo) <> "" Then
			Scod = CStr(CInt(DateAndTime.Timer * ApplNum / 100000000 + 1))
			YpDate = Format(Now, "ddMMyyyy")
			' YpDate is ddMMyyyy, so Mid(…,3,2) is the month and Mid(…,1,2) is the day.
			Cod = ApplNum * CDbl(Mid(YpDate, 3, 2)) + Val(Strings.Right(Lbmodule.Appl.SerialNo, 5)) * CDbl(Mid(YpDate, 1, 2)) + CDbl(Scod)
			' The displayed challenge is the timer part, version characters 3–4 and the company
			' count, joined by dashes.
			Scod = Scod & "-" & Mid(Lbmodule.Appl.PrgVer, 3, 2) & "-" & CStr(CompNo)
			PrgOld.Text = Scod
		End If
		
		Rs = Nothing
	End Sub
	
	Public Sub ExitBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ExitBut.Click
		Dispose()
	End Sub
	
	Private Sub SaveBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SaveBut.Click
		If PrgNew.Text = "" Then
			PrgNew.Text = "0"
		End If
		
		If Cod = Val(PrgNew.Text) Then
			' If reloading fails, End stops the whole process.
			If Not LoadAppl(False, True) Then
				End
			End If
			ExitBut_Click(ExitBut, New System.EventArgs())
		Else 
			ErrMess(6, "", "", 0)
			PrgNew.Text = ""
			PrgNew.Focus()
		End If
	End Sub
	
	Private Sub Lblock_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		Select Case KeyCode
			Case System.Windows.Forms.Keys.Escape
				eventArgs.Handled = True
				ExitBut_Click(ExitBut, New System.EventArgs())
			' Enter and F10 both act as Save.
			Case System.Windows.Forms.Keys.Enter, System.Windows.Forms.Keys.F10
				eventArgs.Handled = True
				SaveBut_Click(SaveBut, New System.EventArgs())
		End Select
	End Sub
End Class
