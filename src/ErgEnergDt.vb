''' <summary>
''' A Windows form for inserting, updating, deleting or copying one row of the ErgEnerg table,
''' holding a start date, an end date, day counts, hour counts and a check box. The mode comes from
''' Lbprog.Ergasia(32) and the existing row's key from Lbprog.Gcode(44); both are read in Load and
''' again in SaveBut_Click. Load fills the fields, or sets defaults when inserting. The Leave
''' handlers normalise each field as focus moves, and Load and SaveBut_Click call the date Leave
''' handlers directly. SaveBut_Click validates the fields, builds SQL text by string concatenation
''' and runs it on MisCon, then closes the form.
''' </summary>
Public Class ErgEnergDt
	Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Shared by Load and SaveBut_Click, which each open it and close it again before returning, so
    ''' the next Open starts from a closed recordset.
    ''' </summary>
    Dim AdoRslt As ADODB.Recordset = New ADODB.Recordset
    ''' <summary>
    ''' Keypr holds the last key left unconsumed by KeyDown, and is 0 after Return, Down, Up or F10.
    ''' FldCnt is filled by CountCtrls and passed to the Lbmodule navigation calls.
    ''' </summary>
    Dim Keypr, FldCnt As Short

	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
		Me.MdiParent = My.Forms.Main
		My.Forms.Main.Show()
	End Sub

    ''' <summary>
    ''' Doubles each single quote so the value can sit inside a quoted SQL literal, e.g. O'Neil
    ''' becomes O''Neil.
    ''' </summary>
    Private Function SqlText(ByVal Value As String) As String
        Return Replace(Value, "'", "''")
    End Function

    ''' <summary>
    ''' Val reads only the leading number, so "12abc" gives 12 and "" gives 0. Formatting with the
    ''' invariant culture keeps "." as the decimal point whatever the local settings.
    ''' </summary>
    Private Function SqlNum(ByVal Value As String) As String
        Return Val(Value).ToString(System.Globalization.CultureInfo.InvariantCulture)
    End Function

    ''' <summary>
    ''' The index of the clicked calendar button picks the box that gets Lbprog.Wdate: 0 fills the
    ''' start date, 1 the end date. Wdate is read after the modal dialog returns.
    ''' </summary>
    Private Sub Cal_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Cal.Click
        Dim Index As Short = Cal.GetIndex(eventSender)
        Lbcalendar.ShowDialog()
        Select Case Index
            Case 0
                Me.Dapenerg.Text = Lbprog.Wdate
            Case 1
                Me.Denerg.Text = Lbprog.Wdate
        End Select
    End Sub

    ''' <summary>
    ''' Moves focus to the start date only while Keypr is 0, so a reactivation after an unconsumed
    ''' key leaves focus where it is.
    ''' </summary>
    Private Sub ErgEnergDt_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
        If Keypr = 0 Then
            Me.Dapenerg.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Attached at Load to every control. It brings the form forward on a click, except for
    ''' controls whose name starts with "Find" and for buttons.
    ''' </summary>
    Private Sub ForAll_Click(sender As Object, e As System.EventArgs)
        If Microsoft.VisualBasic.Left(sender.Name, 4) <> "Find" And Not TypeOf sender Is Button Then
            Me.Activate()
        End If
    End Sub
    Private Sub Frm_Click(sender As Object, e As System.EventArgs) Handles Me.Click
        Me.Activate()
    End Sub

    Private Sub ErgEnergDt_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		On Error GoTo ErrorHandler

        Dim FrmCtrls As List(Of Control) = New List(Of Control)
        Dim qControl As Control

        ' Walks the tab order from the form; the loop ends when GetNextControl returns Nothing.
        qControl = GetNextControl(Me, True)
        FrmCtrls.Add(qControl)

        While qControl IsNot Nothing
            qControl = GetNextControl(qControl, True)
            If qControl IsNot Nothing Then
                FrmCtrls.Add(qControl)
            End If
        End While

        For Each qControl In FrmCtrls
            AddHandler qControl.Click, AddressOf ForAll_Click
        Next

		Keypr = 0

		CountCtrls(Me, FldCnt) 'Καθορισμος αριθμου πεδιων

		' Centres the form in the main client area; e.g. MainClWid 1000 and Width 400 give Left
		' 300.
		Me.Left = (MainClWid - Me.Width) / 2
		Me.Top = (MainClHei - Me.Height) / 2

		FixColors(Me) 'Οριζουμε χρωματα

		' Mode 1 inserts, 2 updates, 3 deletes and 4 copies, as the SQL in SaveBut_Click shows;
		' the caption follows the mode.
		Select Case Lbprog.Ergasia(32)
			Case 1 : SaveBut.Text = "Εισαγωγή"
			Case 2 : SaveBut.Text = "Μεταβολή"
			Case 3 : SaveBut.Text = "Διαγραφή"
			Case 4 : SaveBut.Text = "Αντιγραφή"
		End Select
		Me.Text = SaveBut.Text & " Ημερ/νιών Απενεργοποίησης"

		If Lbprog.Ergasia(32) <> 1 Then
			' Gcode(44) packs the existing key: characters 1–10 are Ccode, 11–20 Ecode and 21–28
			' the stored start date.
			AdoRslt.Open("Select * From ErgEnerg Where Ccode='" & SqlText(Trim(Mid(Lbprog.Gcode(44), 1, 10))) & "' And Ecode='" & SqlText(Trim(Mid(Lbprog.Gcode(44), 11, 10))) & "' And Dapenerg='" & SqlText(Mid(Lbprog.Gcode(44), 21, 8)) & "' And Dtype=0", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
			If AdoRslt.RecordCount > 0 Then

				' Stored dates are yyyyMMdd; they are rebuilt as ddMMyyyy and then passed through
				' the Leave handler, so FixDate handles them exactly as typed input.
				Dapenerg.Text = Mid(AdoRslt.Fields(2).Value, 7, 2) & Mid(AdoRslt.Fields(2).Value, 5, 2) & Mid(AdoRslt.Fields(2).Value, 1, 4)
				Dapenerg_Leave(Dapenerg, New System.EventArgs())
				Denerg.Text = Mid(AdoRslt.Fields(3).Value, 7, 2) & Mid(AdoRslt.Fields(3).Value, 5, 2) & Mid(AdoRslt.Fields(3).Value, 1, 4)
				Denerg_Leave(Denerg, New System.EventArgs())
				DpDays.Text = AdoRslt.Fields(4).Value
				DxDays.Text = AdoRslt.Fields(5).Value
				DpHours.Text = AdoRslt.Fields(6).Value
				Dxhours.Text = AdoRslt.Fields(7).Value
                C4690.CheckState = CInt(CStr(AdoRslt.Fields(9).Value))
            Else
				ErrMess(8, "", "", 0)
				' Closing is queued with BeginInvoke so it happens after Load returns, not inside
				' it.
				Me.BeginInvoke(New MethodInvoker(AddressOf Me.Close))
			End If
			AdoRslt.Close()
		Else
			' Insert mode starts with today's date, an empty end date and zero counts.
			Dapenerg.Text = Format(Now, "dd/MM/yyyy")
			Denerg.Text = ""
			DpDays.Text = "0"
			DxDays.Text = "0"
			DpHours.Text = "0"
			Dxhours.Text = "0"
		End If

		On Error GoTo 0
		Exit Sub
ErrorHandler:
		' Resume Next goes on with the statement after the failing one, so one bad field does not
		' stop the rest from loading.
		MsgBox(Err.Number & " " & Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ !!!")
		Resume Next
	End Sub

	Private Sub ExitBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ExitBut.Click
		AdoRslt = Nothing
		Me.Close()
	End Sub

	''' <summary>
	''' Return and Down move to the next field, Up to the previous one, Escape exits and F10 saves.
	''' Every case but Escape resets KeyCode, so only Escape or an unhandled key reaches Keypr.
	''' </summary>
	Private Sub ErgEnergDt_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode

		Select Case KeyCode
			Case System.Windows.Forms.Keys.Return, System.Windows.Forms.Keys.Down
				eventArgs.Handled = True
				Lbmodule.KeyDown(Me, FldCnt, Me.ActiveControl.TabIndex, True)
				KeyCode = 0
			Case System.Windows.Forms.Keys.Up
				eventArgs.Handled = True
				Lbmodule.KeyUp(Me, FldCnt, Me.ActiveControl.TabIndex, True)
				KeyCode = 0
			Case System.Windows.Forms.Keys.Escape
				eventArgs.Handled = True
				ExitBut_Click(ExitBut, New System.EventArgs())
			Case System.Windows.Forms.Keys.F10
				eventArgs.Handled = True
				SaveBut_Click(SaveBut, New System.EventArgs())
				KeyCode = 0
		End Select
		Keypr = KeyCode
	End Sub

	''' <summary>
	''' Selects the whole text so typing replaces it.
	''' </summary>
	Private Sub Dapenerg_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Dapenerg.Enter
		Dapenerg.SelectionStart = 0
		Dapenerg.SelectionLength = Dapenerg.MaxLength
	End Sub
	''' <summary>
	''' Non-empty text that FixDate rejects is cleared; the Text is then written back from TestDate.
	''' </summary>
	Private Sub Dapenerg_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Dapenerg.Leave
		Dim TestDate As String = Trim(Dapenerg.Text)
		If TestDate <> "" And Not FixDate(TestDate) Then
			TestDate = ""
		End If
		Dapenerg.Text = TestDate
	End Sub

    Private Sub Denerg_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Denerg.Enter
        Denerg.SelectionStart = 0
        Denerg.SelectionLength = Denerg.MaxLength
    End Sub
    Private Sub Denerg_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Denerg.Leave
        Dim TestDate As String = Trim(Denerg.Text)
        If TestDate <> "" And Not FixDate(TestDate) Then
            TestDate = ""
        End If
        Denerg.Text = TestDate
    End Sub

	Private Sub SaveBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SaveBut.Click
		' Delete skips validation because it only uses the key already in Gcode(44).
		If Lbprog.Ergasia(32) <> 3 Then
			'Ελεγχοι
			If Trim(Dapenerg.Text) = "" Or Trim(Denerg.Text) = "" Then
				ErrMess(11, "", "", 0)
				Exit Sub
			End If
			'Έλεγχος συμμόρφωσης με τον υπολογιστή
			If Not IsDate(Denerg.Text) Then
                Denerg_Leave(Denerg, New System.EventArgs())
                If Trim(Denerg.Text) = "" Then
                    ErrMess(11, "", "", 0)
                    Exit Sub
                End If
            End If
            If CDate(Dapenerg.Text) > CDate(Denerg.Text) Then
				ErrMess(11, "", "", 0)
				Exit Sub
			End If
			' With dates in dd/MM/yyyy, the last four characters are the year, so both dates must
			' fall in the same year.
			If Microsoft.VisualBasic.Right(Dapenerg.Text, 4) <> Microsoft.VisualBasic.Right(Denerg.Text, 4) Then
				ErrMess(125, "", "", 0)
				Exit Sub
			End If

		End If

		' Set only by the error handler for one specific error number; it keeps the form open
		' after that failure.
		Dim NewRec As Boolean = False

		On Error GoTo ErrorHandler

		Select Case Lbprog.Ergasia(32)
			Case 1, 4
				' Dates go from dd/MM/yyyy to yyyyMMdd through Mid(7,4) & Mid(4,2) & Mid(1,2). A
				' count of 1 means the key already exists, and the insert is skipped.
				AdoRslt.Open("Select Count(*) From ErgEnerg Where Ccode='" & SqlText(Trim(Mid(Lbprog.Gcode(11), 1, 10))) & "' And Ecode='" & SqlText(Trim(Mid(Lbprog.Gcode(11), 11, 10))) & "' And Ltrim(Dapenerg)='" & SqlText(Mid(Dapenerg.Text, 7, 4) & Mid(Dapenerg.Text, 4, 2) & Mid(Dapenerg.Text, 1, 2)) & "' And Dtype=0", MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
				If AdoRslt.Fields(0).Value = 1 Then
					ErrMess(124, "", "", 0)
				Else
					' Dtype is always written as 0 and Depan takes the check box state as an
					' integer.
					MisCon.Execute("Insert Into ErgEnerg (Ccode,Ecode,Dapenerg,Denerg,DpDays,DxDays,DpHours,DxHours,Dtype,Depan) Values ('" & SqlText(Trim(Mid(Lbprog.Gcode(11), 1, 10))) & "','" & SqlText(Trim(Mid(Lbprog.Gcode(11), 11, 10))) & "','" & SqlText(Mid(Dapenerg.Text, 7, 4) & Mid(Dapenerg.Text, 4, 2) & Mid(Dapenerg.Text, 1, 2)) & "','" & SqlText(Mid(Denerg.Text, 7, 4) & Mid(Denerg.Text, 4, 2) & Mid(Denerg.Text, 1, 2)) & "'," & SqlNum(Trim(DpDays.Text)) & "," & SqlNum(Trim(DxDays.Text)) & "," & SqlNum(Trim(DpHours.Text)) & "," & SqlNum(Trim(Dxhours.Text)) & ",0," & C4690.CheckState & ")", ADODB.CommandTypeEnum.adCmdText)
				End If
				AdoRslt.Close()
			Case 2
				' The update may change Dapenerg itself, so the WHERE clause matches the row by
				' the key from Gcode(44).
				MisCon.Execute("Update ErgEnerg Set Denerg='" & SqlText(Mid(Denerg.Text, 7, 4) & Mid(Denerg.Text, 4, 2) & Mid(Denerg.Text, 1, 2)) & "',Dapenerg='" & SqlText(Mid(Dapenerg.Text, 7, 4) & Mid(Dapenerg.Text, 4, 2) & Mid(Dapenerg.Text, 1, 2)) & "',DpDays=" & SqlNum(Trim(DpDays.Text)) & ",DxDays=" & SqlNum(Trim(DxDays.Text)) & ",DpHours=" & SqlNum(Trim(DpHours.Text)) & ",DxHours=" & SqlNum(Trim(Dxhours.Text)) & ",Depan=" & C4690.CheckState & " Where Ccode='" & SqlText(Mid(Lbprog.Gcode(44), 1, 10)) & "' And Ecode='" & SqlText(Trim(Mid(Lbprog.Gcode(44), 11, 10))) & "' And Dapenerg='" & SqlText(Trim(Mid(Lbprog.Gcode(44), 21, 8))) & "' And Dtype=0", , ADODB.CommandTypeEnum.adCmdText)
			Case 3
				MisCon.Execute("Delete From ErgEnerg Where Ccode='" & SqlText(Trim(Mid(Lbprog.Gcode(44), 1, 10))) & "' And Ecode='" & SqlText(Trim(Mid(Lbprog.Gcode(44), 11, 10))) & "' And Dapenerg='" & SqlText(Mid(Lbprog.Gcode(44), 21, 8)) & "' And Dtype=0", , ADODB.CommandTypeEnum.adCmdText)
		End Select

        On Error GoTo 0
        If NewRec = False Then
            Me.Close()
        End If

        Exit Sub
ErrorHandler:
        ' That error number shows message 7 and keeps the form open; any other error shows its
        ' number and description. Resume Next then carries on to the NewRec check.
        If Err.Number = -2147217900 Then
            ErrMess(7, "", "", 0)
            NewRec = True
        Else
            MsgBox(Err.Number & " " & Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ !!!")
        End If
        Resume Next
    End Sub

	Private Sub DpDays_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DpDays.Enter
		DpDays.SelectionStart = 0
		DpDays.SelectionLength = DpDays.MaxLength
	End Sub
	Private Sub DpDays_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DpDays.Leave
		' Day counts above 255 are reset to 0 before FixNumTxt runs.
		If Val(DpDays.Text) > 255 Then
			DpDays.Text = "0"
		End If
		FixNumTxt(DpDays, 0, False)
	End Sub

	Private Sub DxDays_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DxDays.Enter
		DxDays.SelectionStart = 0
		DxDays.SelectionLength = DxDays.MaxLength
	End Sub
	Private Sub DxDays_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DxDays.Leave
		If Val(DxDays.Text) > 255 Then
			DxDays.Text = "0"
		End If
		FixNumTxt(DxDays, 0, False)
	End Sub

	Private Sub DpHours_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DpHours.Enter
		DpHours.SelectionStart = 0
		DpHours.SelectionLength = DpHours.MaxLength
	End Sub
	Private Sub DpHours_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DpHours.Leave
		' Hours get no upper limit here, unlike the day fields.
		FixNumTxt(DpHours, 0, False)
	End Sub

	Private Sub DxHours_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Dxhours.Enter
		Dxhours.SelectionStart = 0
		Dxhours.SelectionLength = Dxhours.MaxLength
	End Sub
	Private Sub DxHours_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Dxhours.Leave
		FixNumTxt(Dxhours, 0, False)
	End Sub
End Class
