' Edits, deletes or copies the SymbRst detail rows that belong to one Symb header. The header is
' selected by the 12-character key in Gcode(8). On load, LoadSymb reads the header's key fields,
' period text and 30 column labels, then AdoRslt is reopened on the matching SymbRst rows, which
' fill Proyps and Epids (up to 45 rows of a leading value plus 29 amounts) and stays open for
' printing until the form closes. The 15 Sproyp and 120 Sepid boxes are scrolled through LinNo
' (Vscr) and SthlNo (Hscr), with Transfer(True) called before an offset changes and
' Transfer(False) after it. Ergasia(8) picks the save action: 2 replaces the rows, 3 deletes them
' and 4 inserts them under the year and month typed in Setos and Smon.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility
Imports System.Collections.Generic


Partial Public Class SymbAnal
	Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' AdoRslt is still open here because SymbAnal_Load leaves the SymbRst recordset open so that
    ''' PrtData can print it later.
    ''' </summary>
    Private Sub SymbAnal_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        AdoRslt.Close()
        AdoRslt = Nothing
        RstRslt = Nothing
    End Sub

	Private Sub HlpImg_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles HlpImg.Click
		Call LoadHelp()
	End Sub
	
	
    ''' <summary>
    ''' Transfer(True) runs before LinNo or SthlNo change and Transfer(False) runs after, so the
    ''' move is bracketed by the old and new offsets; Vscr_ValueChanged follows the same order.
    ''' </summary>
    Private Sub Hscr_ValueChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Hscr.ValueChanged
        Call Transfer(True)
        SthlNo = Hscr.Value
        Call Transfer(False)
    End Sub
	
	''' <summary>
	''' Prints the rows held in AdoRslt, showing only the columns whose label in EpidLekt is not
	''' blank, with 10 characters per column.
	''' </summary>
	Private Sub PrtData()
		Dim Prline As New Lbprint
		Dim Strval As String
		Dim LineOut(2) As String
		Dim Lent As Short
		
		If AdoRslt.RecordCount > 0 Then
			Prline.MdiParent = Main
			Prline.Show()
            Prline.InitTitles("", "")
			' The recordset is left at EOF by the load loop or by an earlier print, so it must be
			' rewound first.
			AdoRslt.MoveFirst()
			' A single heading line is built from the first row's key fields and the period text,
			' each padded to a fixed width: 8, 8, year plus space, 6 and 70.
			Prline.PutLine(AdoRslt.Fields(0).Value & New String(" ", 8 - Len(AdoRslt.Fields(0).Value)) & AdoRslt.Fields(1).Value & New String(" ", 8 - Len(AdoRslt.Fields(1).Value)) & CStr(AdoRslt.Fields(2).Value) & " " & CStr(AdoRslt.Fields(3).Value) & New String(" ", 6 - Len(CStr(AdoRslt.Fields(3).Value))) & Sper.Text & New String(" ", 70 - Len(Sper.Text)) & "1    ", "")
			Do 
				LineOut(0) = ""
				' Fields 4 to 33 line up with labels 0 to 29. Field 4 is the leading value
				' (Saxia01) and the others are the 29 amounts.
				For I = 4 To 33
					Select Case Trim(EpidLekt(I - 4, 0) & EpidLekt(I - 4, 1) & EpidLekt(I - 4, 2))
						Case ""
						Case Else
							If I = 4 Then
								' The leading value prints as a whole number right-aligned in 9
								' characters, and anything wider becomes nine asterisks.
								Strval = Format(AdoRslt.Fields(4).Value, "########0")
								If Len(Strval) > 9 Then Strval = New String("*", 9)
								LineOut(0) = New String(" ", 9 - Len(Strval)) & Strval & " "
							Else
								' Amounts are stored in hundredths. For example, 12345 prints as "
								' 123.45" and is followed by a separator space.
								Strval = Format(AdoRslt.Fields(I).Value / 100, "#####0.00")
								If Len(Strval) > 9 Then Strval = New String("*", 9)
								LineOut(0) = LineOut(0) & New String(" ", 9 - Len(Strval)) & Strval & " "
							End If
					End Select
				Next 
				LineOut(0) = LineOut(0) & "4    "
				Prline.PutLine(LineOut(0), "")
				AdoRslt.MoveNext()
			Loop Until AdoRslt.EOF
			LineOut(0) = ""
			LineOut(1) = ""
			LineOut(2) = ""
			' The three 13-character pieces of each non-blank label are cut to 9 characters to
			' form three title rows. Only the third row ends each column with "|".
			For I = 0 To 29
				If Trim(EpidLekt(I, 0) & EpidLekt(I, 1) & EpidLekt(I, 2)) <> "" Then
					LineOut(0) = LineOut(0) & Mid(EpidLekt(I, 0), 1, 9) & " "
					LineOut(1) = LineOut(1) & Mid(EpidLekt(I, 1), 1, 9) & " "
					LineOut(2) = LineOut(2) & Mid(EpidLekt(I, 2), 1, 9) & "|"
					Lent = Lent + 10
				End If
			Next 
			' Example: 5 labelled columns give 50, which is raised to 86; 12 columns give 120,
			' which is kept.
			If Lent < 86 Then Lent = 86
			Prline.FixTitles("Ευρετήριο Συμβάσεων / Επιδομάτων", 0, False)
			Prline.FixTitles("Σύμβαση|Πίνακας|Ετος|Μήνας|Περιγραφή                                                            |", 1, True)
			Prline.FixTitles(LineOut(0), 2, False)
			Prline.FixTitles(LineOut(1), 3, False)
			Prline.FixTitles(LineOut(2), 4, True)
            Prline.Initprint(Lent, 5, 0, 0, True, True, False, "", "Contoso Ltd", "")
            Prline.PictPages()
        Else
			' This runs when there are no detail rows to print.
			Call ErrMess(18, "")
		End If
	End Sub
	
    Private Sub PrtBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles PrtBut.Click
        Call PrtData()
    End Sub
	
    Private Sub Setos_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Setos.Enter
        Setos.SelectionStart = 0
        Setos.SelectionLength = Setos.MaxLength
    End Sub
	
    ''' <summary>
    ''' A year must be exactly 4 characters long. FixNumTxt's result is checked again, so something
    ''' like "25" ends up as "0".
    ''' </summary>
    Private Sub Setos_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Setos.Leave
        If Len(Setos.Text) <> 4 Then Setos.Text = "0"
        Call FixNumTxt(Setos)
        If Len(Setos.Text) <> 4 Then Setos.Text = "0"
    End Sub
	
    Private Sub Smon_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Smon.Enter
        Smon.SelectionStart = 0
        Smon.SelectionLength = Smon.MaxLength
    End Sub
	
    Private Sub Smon_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Smon.Leave
        Call FixNumTxt(Smon)
        ' Months above 12 are reset to "0" after FixNumTxt has normalised the text.
        If Val(Smon.Text) > 12 Then Smon.Text = "0"
    End Sub
	
    Private Sub Vscr_ValueChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Vscr.ValueChanged
        Call Transfer(True)
        LinNo = Vscr.Value
        Call Transfer(False)
    End Sub
	
    Private Sub SymbAnal_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
        If Me.WindowState = System.Windows.Forms.FormWindowState.Minimized Then Exit Sub
        ' Keypr holds the last key left unconsumed by SymbAnal_KeyDown. After F1 or Escape it is
        ' non-zero, so coming back from the help window does not move focus. In copy mode focus
        ' starts on the year; otherwise it starts on the first row.
        If Keypr = 0 Then
            If Setos.Enabled Then
                Setos.Focus()
            Else
                Sproyp(0).Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Wired by SymbAnal_Load to every control's Click. It brings the form forward, except for
    ''' controls named "Find..." and for buttons, which keep their own click behaviour.
    ''' </summary>
    Private Sub ForAll_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Cntr As Control
        Cntr = sender
        If VB.Left(sender.Name, 4) <> "Find" And TypeOf sender IsNot Button Then
            Call Activate()
        End If
    End Sub

    Private Sub Frm_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Click
        Call Activate()
    End Sub

	Private Sub SymbAnal_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		On Error GoTo FinishHim
        Dim I, Indx As Short
        Dim AllControls As New List(Of Control)
        Dim pChild As Control
        ' GetNextControl walks the controls in tab order until it returns Nothing, and each one
        ' found is collected so it can be given the shared click handler.
        pChild = Me.GetNextControl(Me, True)
        AllControls.Add(pChild)
        While Not pChild Is Nothing
            pChild = Me.GetNextControl(pChild, True)
            If (Not pChild Is Nothing) Then
                AllControls.Add(pChild)
            End If
        End While

        Dim ctrl As Control
        For Each ctrl In AllControls
            AddHandler ctrl.Click, AddressOf ForAll_Click
        Next

        Keypr = 0

        ' The arrays are cleared before loading, so rows past the last stored one read as empty.
        ' An Epids(I, 0) of 0 marks a row that will not be saved.
        For I = 0 To 44
            Proyps(I) = 0
            For J = 0 To 28
                Epids(I, J) = 0
            Next
        Next

        Call CountCtrls(Me, FldCnt)
        Indx = 5
        ' Tab order runs across each of the 15 rows, starting at 5: the Sproyp box first, then its
        ' 8 Sepid boxes, whose indices step by 15 per column. Row 0 therefore gets 5, 6 to 13, row
        ' 1 gets 14, and so on up to 139.
        For I = 0 To 14
            Sproyp(I).TabIndex = Indx : Indx = Indx + 1
            For J = 0 To 7
                Sepid(I + (J * 15)).TabIndex = Indx : Indx = Indx + 1
            Next
        Next
        Me.Left = (MainClWid - Me.Width) / 2
        Me.Top = (MainClHei - Me.Height) / 2

        Call FixColors(Me)
        Select Case Ergasia(8)
            Case 2
                SaveBut.Text = "Μεταβολή"
            Case 3
                SaveBut.Text = "Διαγραφή"
            Case 4
                SaveBut.Text = "Αντιγραφή"
        End Select
        Me.Text = SaveBut.Text & " Αναλυτικών Γραμμών Συμβάσεων"
        ' LoadSymb closes AdoRslt when it is done, which lets the next line reopen the same object
        ' on SymbRst.
        Call LoadSymb()

        ' A keyset cursor makes RecordCount usable for the emptiness check below.
        AdoRslt.Open(SymbCmd("Select * From SymbRst Where Scode=? And Spin=? And Setos=? And Smon=? Order By Scode,Spin,Setos,Smon,Saxia01"), , ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)

        If AdoRslt.RecordCount > 0 Then
            I = 0
            AdoRslt.MoveFirst()
            ' At most 45 rows are read. Field 4 fills Proyps, and fields 5 to 33 fill the 29 Epids
            ' columns of the same row.
            Do
                Proyps(I) = AdoRslt.Fields(4).Value
                For J = 5 To 33
                    Epids(I, J - 5) = AdoRslt.Fields(J).Value
                Next
                I = I + 1
                If I > 44 Then Exit Do
                AdoRslt.MoveNext()
            Loop Until AdoRslt.EOF
        End If
        ' Year and month can be edited only when copying (mode 4). In the other modes they keep
        ' the header's values.
        Setos.Enabled = (Ergasia(8) = 4)
        Smon.Enabled = Setos.Enabled
        LinNo = 0 : SthlNo = 0
        Call Transfer(False)
        On Error GoTo 0
        Exit Sub
' Any error in loading is reported, and Resume Next carries on with the statement after the one
' that failed.
FinishHim: 
        MsgBox(Err.Number & " " & Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ !!!")
        Resume Next
    End Sub
	
	Private Sub ExitBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ExitBut.Click
		Me.Close()
	End Sub
	
	Private Sub SymbAnal_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
		Dim Kcode As Short = eventArgs.KeyCode
		' KeyData divided by &H10000 leaves the modifier bits: 1 for Shift, 2 for Ctrl, 4 for Alt.
		' So 2 means Ctrl alone.
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		
		Select Case Kcode
			Case System.Windows.Forms.Keys.Enter
				eventArgs.Handled = True
				Lbmodule.KeyDown(Me, FldCnt, Me.ActiveControl.TabIndex, True)
				' Clearing Kcode stops the Ctrl block below from acting on the key, and it also
				' leaves Keypr at 0.
				Kcode = 0
			Case System.Windows.Forms.Keys.Up
				eventArgs.Handled = True
				Lbmodule.KeyUp(Me, FldCnt, Me.ActiveControl.TabIndex, True)
				Kcode = 0
			Case System.Windows.Forms.Keys.Down
				eventArgs.Handled = True
				Lbmodule.KeyDown(Me, FldCnt, Me.ActiveControl.TabIndex, True)
				Kcode = 0
			Case System.Windows.Forms.Keys.PageUp
				eventArgs.Handled = True
				If Shift = 0 Then
					' Without modifiers, PageUp and PageDown move 15 rows, matching the 15 visible
					' Sproyp rows. The value is clamped to the range 0 to 30.
					If Vscr.Value - 15 >= 0 Then
						Vscr.Value = Vscr.Value - 15
					Else
						Vscr.Value = 0
					End If
				End If
			Case System.Windows.Forms.Keys.PageDown
				eventArgs.Handled = True
				If Shift = 0 Then
					If Vscr.Value + 15 <= 30 Then
						Vscr.Value = Vscr.Value + 15
					Else
						Vscr.Value = 30
					End If
				End If
			Case System.Windows.Forms.Keys.Escape
				eventArgs.Handled = True
                Call ExitBut_Click(ExitBut, New System.EventArgs())
            Case System.Windows.Forms.Keys.F1
				eventArgs.Handled = True
				Call LoadHelp()
			Case System.Windows.Forms.Keys.F10
				eventArgs.Handled = True
                Call SaveBut_Click(SaveBut, New System.EventArgs())
                Kcode = 0
        End Select
		' With Ctrl, PageUp and PageDown scroll 8 columns, matching the 8 Sepid columns, clamped
		' to 0 to 24, and Ctrl+P prints.
		If Shift = 2 Then
			Select Case Kcode
				Case System.Windows.Forms.Keys.PageUp
					eventArgs.Handled = True
					If Hscr.Value - 8 >= 0 Then
						Hscr.Value = Hscr.Value - 8
					Else
						Hscr.Value = 0
					End If
				Case System.Windows.Forms.Keys.PageDown
					eventArgs.Handled = True
					If Hscr.Value + 8 <= 24 Then
						Hscr.Value = Hscr.Value + 8
					Else
						Hscr.Value = 24
					End If
				Case System.Windows.Forms.Keys.P
					eventArgs.Handled = True
					Call PrtData()
			End Select
		End If
        Keypr = Kcode
    End Sub
	
	''' <summary>
	''' Saves according to Ergasia(8). Mode 2 deletes the existing rows and then inserts, mode 3
	''' only deletes, and mode 4 only inserts.
	''' </summary>
	Private Sub SaveBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SaveBut.Click
        Dim AlreadyW As Boolean = False
        On Error GoTo FinishHim
        Call Transfer(True)
        ' Each pair of rows I < J is checked: if both have a non-zero first amount and the same
        ' Proyps value, ErrMess(11) is shown and nothing is written.
        For I = 0 To 43
            If Epids(I, 0) <> 0 Then
                For J = I + 1 To 44
                    If (Proyps(I) = Proyps(J) And Epids(J, 0) <> 0) Then
                        Call ErrMess(11, "")
                        Exit Sub
                    End If
                Next
            End If
        Next
        If (Ergasia(8) = 2 Or Ergasia(8) = 3) Then
            ' The delete uses the key from Gcode(8), not the edited text boxes, so it removes the
            ' rows that were loaded.
            SymbCmd("Delete From SymbRst Where Scode=? And Spin=? And Setos=? And Smon=?").Execute()
        End If
        If (Ergasia(8) = 2 Or Ergasia(8) = 4) Then
            For I = 0 To 44
                ' Rows whose first amount is 0 are skipped. The key parts come from the Scode and
                ' Spin boxes plus the typed year and month, so a copy lands under the new period.
                If Epids(I, 0) <> 0 Then
                    Dim InsCmd As New ADODB.Command
                    InsCmd.ActiveConnection = MisCon
                    InsCmd.CommandText = "Insert Into SymbRst (Scode,Spin,Setos,Smon,Saxia01,Saxia02,Saxia03,Saxia04,Saxia05,Saxia06,Saxia07,Saxia08,Saxia09,Saxia10,Saxia11,Saxia12,Saxia13,Saxia14,Saxia15,Saxia16,Saxia17,Saxia18,Saxia19,Saxia20,Saxia21,Saxia22,Saxia23,Saxia24,Saxia25,Saxia26,Saxia27,Saxia28,Saxia29,Saxia30) Values (?,?," & CStr(CShort(Setos.Text)) & "," & CStr(CByte(Smon.Text)) & "," & CStr(Proyps(I)) & "," & Epids(I, 0) & "," & Epids(I, 1) & "," & Epids(I, 2) & "," & Epids(I, 3) & "," & Epids(I, 4) & "," & Epids(I, 5) & "," & Epids(I, 6) & "," & Epids(I, 7) & "," & Epids(I, 8) & "," & Epids(I, 9) & "," & Epids(I, 10) & "," & Epids(I, 11) & "," & Epids(I, 12) & "," & Epids(I, 13) & "," & Epids(I, 14) & "," & Epids(I, 15) & "," & Epids(I, 16) & "," & Epids(I, 17) & "," & Epids(I, 18) & "," & Epids(I, 19) & "," & Epids(I, 20) & "," & Epids(I, 21) & "," & Epids(I, 22) & "," & Epids(I, 23) & "," & Epids(I, 24) & "," & Epids(I, 25) & "," & Epids(I, 26) & "," & Epids(I, 27) & "," & Epids(I, 28) & ")"
                    InsCmd.Parameters.Append(InsCmd.CreateParameter("Scode", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, 255, Scode.Text))
                    InsCmd.Parameters.Append(InsCmd.CreateParameter("Spin", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, 255, Spin.Text))
                    InsCmd.Execute()
                End If
            Next
        End If
        On Error GoTo 0
        If Not AlreadyW Then
            Me.Close()
        End If
        Exit Sub
' For error code -2147217900, ErrMess(7) is shown and AlreadyW keeps the form open. Other errors
' get a message box. In both cases Resume Next continues, so later inserts still run.
FinishHim: 
        If Err.Number = -2147217900 Then
            Call ErrMess(7, "")
            AlreadyW = True
        Else
            MsgBox(Err.Number & " " & ErrorToString(), vbCritical + vbOKOnly, "ΠΡΟΣΟΧΗ !!!")
        End If
        Resume Next
    End Sub

	Private Sub Sproyp_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Sproyp.Enter
		Dim Index As Short = Sproyp.GetIndex(eventSender)
		Sproyp(Index).SelectionStart = 0
		Sproyp(Index).SelectionLength = Sproyp(Index).MaxLength
	End Sub

	Private Sub Sproyp_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Sproyp.Leave
		Dim Index As Short = Sproyp.GetIndex(eventSender)
		Call FixNumTxt(Sproyp(Index))
	End Sub

	Private Sub Sepid_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Sepid.Enter
		Dim Index As Short = Sepid.GetIndex(eventSender)
		Sepid(Index).SelectionStart = 0
		Sepid(Index).SelectionLength = Sepid(Index).MaxLength
	End Sub

	Private Sub Sepid_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Sepid.Leave
		Dim Index As Short = Sepid.GetIndex(eventSender)
		' Sepid boxes are numbered row + 15 × column, so Int(Index / 15) is the column. Example:
		' Index 47 with SthlNo 0 is column 3, which checks label 4. A box under a blank label is
		' forced to "0.00".
		If Trim(EpidLekt(Int(Index / 15) + 1 + SthlNo, 0) & EpidLekt(Int(Index / 15) + 1 + SthlNo, 1) & EpidLekt(Int(Index / 15) + 1 + SthlNo, 2)) = "" Then Sepid(Index).Text = "0.00"
		Call FixNumTxt(Sepid(Index), 2, True)
	End Sub
	
    Private Sub LoadSymb()
        AdoRslt.Open(SymbCmd("Select * From Symb Where Scode=? And Spin=? And Setos=? And Smon=?"), , ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
        If AdoRslt.RecordCount > 0 Then
            Scode.Text = Trim(AdoRslt.Fields(0).Value)
            Spin.Text = Trim(AdoRslt.Fields(1).Value)
            If Ergasia(8) <> 4 Then
                Setos.Text = AdoRslt.Fields(2).Value
                Smon.Text = AdoRslt.Fields(3).Value
            End If
            Sper.Text = Trim(AdoRslt.Fields(4).Value)
            For I = 7 To 36
                EpidLekt(I - 7, 0) = Mid(AdoRslt.Fields(I).Value, 1, 13)
                EpidLekt(I - 7, 1) = Mid(AdoRslt.Fields(I).Value, 14, 13)
                EpidLekt(I - 7, 2) = Mid(AdoRslt.Fields(I).Value, 27, 13)
            Next
        End If
        AdoRslt.Close()
    End Sub

    ''' <summary>
    ''' Builds a text command with four positional parameters taken from Gcode(8): characters 1 to 4
    ''' (Scode), 5 to 6 (Spin), 7 to 10 (Setos) and 11 to 12 (Smon). Example: "ABCDEF123456" gives
    ''' "ABCD", "EF", 1234 and 56. Every SQL passed here must place its "?" marks in that same
    ''' order.
    ''' </summary>
    Private Function SymbCmd(ByVal Sql As String) As ADODB.Command
        Dim Cmd As New ADODB.Command
        Cmd.ActiveConnection = MisCon
        Cmd.CommandText = Sql
        Cmd.CommandType = ADODB.CommandTypeEnum.adCmdText
        Cmd.Parameters.Append(Cmd.CreateParameter("Scode", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, 255, Mid(Gcode(8), 1, 4)))
        Cmd.Parameters.Append(Cmd.CreateParameter("Spin", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, 255, Mid(Gcode(8), 5, 2)))
        Cmd.Parameters.Append(Cmd.CreateParameter("Setos", ADODB.DataTypeEnum.adInteger, ADODB.ParameterDirectionEnum.adParamInput, , Mid(Gcode(8), 7, 4)))
        Cmd.Parameters.Append(Cmd.CreateParameter("Smon", ADODB.DataTypeEnum.adInteger, ADODB.ParameterDirectionEnum.adParamInput, , Mid(Gcode(8), 11, 2)))
        Return Cmd
    End Function
	
	Private Sub LoadHelp()
		HlpFlName = "SymbAnal"
		HlpScrName = "Διαχείριση Αναλυτικών Γραμμών"
		' MasterCode chooses between the HelpEdit window and the HelpShow window.
		If MasterCode Then
            HelpEdit.MdiParent = Main
			HelpEdit.Show()
		Else
            HelpShow.MdiParent = Main
			HelpShow.Show()
		End If
	End Sub
	
	Private Sub Hscr_Scroll(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.ScrollEventArgs) Handles Hscr.Scroll
		Dim eventType As Short = eventArgs.Type
		' At the end of a drag, the ValueChanged handler runs again, repeating the Transfer pair
		' for the final position.
		If eventType = System.Windows.Forms.ScrollEventType.EndScroll Then
			Hscr_ValueChanged(eventSender, eventArgs)
		End If
	End Sub
	
	Private Sub Vscr_Scroll(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.ScrollEventArgs) Handles Vscr.Scroll
		Dim eventType As Short = eventArgs.Type
		If eventType = System.Windows.Forms.ScrollEventType.EndScroll Then
			Vscr_ValueChanged(eventSender, eventArgs)
		End If
	End Sub
End Class
