' Backs up one company into a fresh copy of the Back.Mdb template named after the company code,
' then zips it with 7za and copies the zip to the selected drive. Four copy steps share one open
' connection and the record count MaxRec, and run only when the version check passes.
Option Strict Off
Option Explicit On


Partial Public Class BackRestCmp
	Inherits System.Windows.Forms.Form

	Private Sub BackAllCmp()
		Dim MaxRec As Integer
		Dim Ado As ADODB.Connection
		Ado = New ADODB.Connection
		If Trim(Ccode.Text) = "" Then
			ErrMess(6, "", "", 0)
			Exit Sub
		End If
		' Both the error path and the normal path end at SkipNext, so Running is cleared on every
		' exit after this line.
		Running = True
		On Error GoTo BackErr
		If Dir((My.Application.Info.DirectoryPath & "\" & Trim(Ccode.Text) & ".Mdb")) <> "" Then
			Kill((My.Application.Info.DirectoryPath & "\" & Trim(Ccode.Text) & ".Mdb"))
		End If
		If Dir((My.Application.Info.DirectoryPath & "\Back.Mdb")) <> "" Then
			FileCopy((My.Application.Info.DirectoryPath & "\Back.Mdb"), (My.Application.Info.DirectoryPath & "\" & Trim(Ccode.Text) & ".Mdb"))
		Else
			ErrMess(10, "", "", 0)
			GoTo SkipNext
		End If
		Ado.CursorLocation = ADODB.CursorLocationEnum.adUseClientBatch
		Ado.ConnectionTimeout = 15
		Ado.ConnectionString = "DBQ=" & My.Application.Info.DirectoryPath & "\" & Trim(Ccode.Text) & ".mdb;Driver={Driver do Microsoft Access (*.mdb)};DriverId=25;"
		Ado.Open("", "", "", -1)
		Dim CheckOk As Boolean = CheckDatabaseVer(MisCon, Ado)
		If CheckOk Then
			' MaxRec goes through all four steps in turn and is then reported as the number of
			' records moved.
			BackCmp1(Ado, MaxRec)
			BackCmp2(Ado, MaxRec)
			BackCmp3(Ado, MaxRec)
			BackCmp4(Ado, MaxRec)
		End If
		
		Ado.Close()
		Ado = Nothing
		If CheckOk Then
			Lbl(1).Text = "Συμπίεση αρχείου..."
			Lbl(1).Refresh()
			ChDir(My.Application.Info.DirectoryPath)
			' Shell is called without waiting, so DelayBack must give 7za time to finish before
			' the zip is copied.
			Shell("""" & My.Application.Info.DirectoryPath & "\7za"" a """ & My.Application.Info.DirectoryPath & "/" & Trim(Ccode.Text) & ".zip"" """ & My.Application.Info.DirectoryPath & "/" & Trim(Ccode.Text) & ".Mdb""", AppWinStyle.Hide, False, -1)
			DelayBack()
			FileCopy((My.Application.Info.DirectoryPath & "\" & Trim(Ccode.Text) & ".zip"), Disk.SelectedItem & ":\" & Trim(Ccode.Text) & ".zip")
			Lbl(1).Text = ""
			ProgBar.Value = 0
			MsgBox("Εγινε μεταφορά " & MaxRec & " εγγραφών", MsgBoxStyle.Information, "Φύλαξη Εταιρείας")
		End If
		GoTo SkipNext
BackErr: 
		MsgBox(Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
SkipNext: 
		Running = False
		On Error GoTo 0
	End Sub
End Class
