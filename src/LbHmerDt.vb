' Inserts, changes, deletes or copies one row of the Hmerol table, keyed by a four-character date,
' a year (Hetos) and Ccode, with Hsxol as its text. Lbprog.Ergasia(29) picks the mode (1 insert, 2
' change, 3 delete, 4 copy), and Lbprog.Gcode(29) holds the key of the existing row: characters
' 1–4 the date, 5–8 the year, 9–18 Ccode. Load fills the fields from that row or from defaults,
' and SaveBut_Click builds the SQL for the mode. KeyDown stores the last key in Keypr so Activated
' can react when the form regains focus, for example after the search window.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Public Class LbHmerDt
	Inherits System.Windows.Forms.Form
	
    ''' <summary>
    ''' Shared by Load and SaveBut_Click; each opens and closes it within one call, so it is closed
    ''' again before the next Open.
    ''' </summary>
    Dim AdoRslt As ADODB.Recordset = New ADODB.Recordset
    ''' <summary>
    ''' Keypr is the last key code left by KeyDown (0 after navigation or F10). FldCnt is filled by
    ''' CountCtrls and passed to the navigation helpers.
    ''' </summary>
    Dim Keypr, FldCnt As Short
	
	Private Sub LbHmerDt_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
		
		If Me.WindowState = System.Windows.Forms.FormWindowState.Minimized Then
			Exit Sub
		End If
		
        ' After F3 on Ccode, a nonblank Gcode(0) replaces Ccode, and moving focus to Hsxol fires
        ' Ccode_Leave, which loads the company fields.
        If Keypr = System.Windows.Forms.Keys.F3 Then
            If VB.Left(Me.ActiveControl.Name, 5) = "Ccode" Then
                If Trim(Lbprog.Gcode(0)) <> "" Then
                    Ccode.Text = Trim(Lbprog.Gcode(0))
                End If
                Hsxol.Focus()
            End If
        End If

        ' Keypr is 0 on the first activation, because Load sets it, and after Enter, Up, Down or
        ' F10. Only insert and copy mode start on Hdate, because the key fields are disabled
        ' otherwise.
        If Keypr = 0 Then
            If Lbprog.Ergasia(29) = 1 Or Lbprog.Ergasia(29) = 4 Then
                Hdate.Focus()
            Else
                Hsxol.Focus()
            End If
        End If
		
	End Sub
	
	''' <summary>
	''' Attached to every control in Load. A click on anything that is not a button and whose name
	''' does not start with "Find" reactivates the form.
	''' </summary>
	Private Sub ForAll_Click(ByVal sender As Object, ByVal e As System.EventArgs)
		Dim ActiveCtrl As System.Windows.Forms.Control
		ActiveCtrl = CType(sender, System.Windows.Forms.Control)
		If VB.Left(CStr(sender.Name), 4) <> "Find" And TypeOf sender Is System.Windows.Forms.Button = False Then
			Me.Activate()
		End If
	End Sub
	
	Private Sub Frm_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Click
		
		Me.Activate()
		
	End Sub
	
	''' <summary>
	''' Doubles single quotes so the value can sit inside a quoted SQL literal: a'b becomes a''b.
	''' </summary>
	Private Function SqlText(ByVal Value As String) As String
		Return Replace(Value, "'", "''")
	End Function
	
	Private Sub LbHmerDt_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' Any error shows its number and text, and Resume Next continues with the following
        ' statement.
        On Error GoTo Eof_Renamed

        ' Walks the whole tab order with GetNextControl, nested controls included, so that each
        ' control gets the ForAll_Click handler.
        Dim LstControls As New List(Of Control)
        Dim Ctrl As Control = Me.GetNextControl(Me, True)
        LstControls.Add(Ctrl)
        While Ctrl IsNot Nothing
            Ctrl = Me.GetNextControl(Ctrl, True)
            If Ctrl IsNot Nothing Then
                LstControls.Add(Ctrl)
            End If
        End While
        For Each scrCtrl As Control In LstControls
            AddHandler scrCtrl.Click, AddressOf ForAll_Click
        Next
        Keypr = 0
        Lbprog.CompSel = False
        Call Lbmodule.CountCtrls(Me, FldCnt)
        ' Centres the form inside the area given by MainClWid and MainClHei.
        Me.Left = CInt((Lbmodule.MainClWid - Me.Width) / 2)
        Me.Top = CInt((Lbmodule.MainClHei - Me.Height) / 2)
        Call Lbmodule.FixColors(Me)
        Select Case Lbprog.Ergasia(29)
            Case 1
                SaveBut.Text = "Εισαγωγή"
            Case 2
                SaveBut.Text = "Μεταβολή"
            Case 3
                SaveBut.Text = "Διαγραφή"
            Case 4
                SaveBut.Text = "Αντιγραφή"
        End Select
        Me.Text = SaveBut.Text & " Υποχρεώσεων"
        If Lbprog.Ergasia(29) <> 1 Then
            ' The key is cut from Gcode(29) by position. The Ccode part is trimmed because it is
            ' padded to ten characters.
            AdoRslt.Open("Select * From Hmerol Where Hdate='" & SqlText(Mid(Lbprog.Gcode(29), 1, 4)) & "' And Rtrim(Hetos)='" & SqlText(Mid(Lbprog.Gcode(29), 5, 4)) & "' And Ccode='" & SqlText(Trim(Mid(Lbprog.Gcode(29), 9, 10))) & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
            If AdoRslt.RecordCount > 0 Then
                ' The stored date is month then day, and it is shown as day/month: "0312" becomes
                ' "12/03".
                Hdate.Text = Mid(AdoRslt.Fields(0).Value, 3, 2) & "/" & Mid(AdoRslt.Fields(0).Value, 1, 2)
                Hetos.Text = Trim(AdoRslt.Fields(1).Value)
                Ccode.Text = Trim(AdoRslt.Fields(2).Value)
                If Ccode.Text <> "" Then Lbprog.LoadFrmComp(Me, Ccode.Text, Cepon.Text)
                Hsxol.Text = Trim(AdoRslt.Fields(3).Value)
            Else
                Call Lbmodule.ErrMess(8)
                ' Close is posted with BeginInvoke so that it runs after Load finishes, not during
                ' it.
                Me.BeginInvoke(New MethodInvoker(AddressOf Me.Close))
            End If
            AdoRslt.Close()
        Else
            Ccode.Text = ""
            Cepon.Text = ""
            Hdate.Text = Format(Lbmodule.Sdate, "dd/MM")
            Hetos.Text = ""
            Hsxol.Text = ""
            ' A preset company code is loaded as though the user had typed it and left the field.
            If Lbmodule.Scomp <> "" Then
                Ccode.Text = Lbmodule.Scomp
                Ccode_Leave(Ccode, New System.EventArgs())
            End If
        End If
        ' Key fields are editable only in insert and copy mode. Change and delete act only on the
        ' row named by Gcode(29).
        Hdate.Enabled = Lbprog.Ergasia(29) = 1 Or Lbprog.Ergasia(29) = 4
        Hetos.Enabled = Lbprog.Ergasia(29) = 1 Or Lbprog.Ergasia(29) = 4
        Ccode.Enabled = Lbprog.Ergasia(29) = 1 Or Lbprog.Ergasia(29) = 4

        On Error GoTo 0
        Exit Sub
Eof_Renamed:
        Dim myErr As ErrObject = Err
        MsgBox(myErr.Number & " " & myErr.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ !!!")
        Resume Next

    End Sub
	
	Private Sub ExitBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ExitBut.Click
		
        ' CompSel is cleared in Load and set again on leaving.
        Lbprog.CompSel = True
        AdoRslt = Nothing
		Me.Close()
		
	End Sub
	
	Private Sub LbHmerDt_KeyDown(ByVal eventSender As Object, ByVal eventArgs As KeyEventArgs) Handles MyBase.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode

        Select Case KeyCode

            Case System.Windows.Forms.Keys.Enter, System.Windows.Forms.Keys.Down
                eventArgs.Handled = True
                ' Moves to the next field by TabIndex. Zeroing KeyCode leaves Keypr at 0.
                Call Lbmodule.KeyDown(Me, FldCnt, Me.ActiveControl.TabIndex, True)
                KeyCode = 0

            Case System.Windows.Forms.Keys.Up
                eventArgs.Handled = True
                Call Lbmodule.KeyUp(Me, FldCnt, Me.ActiveControl.TabIndex, True)
                KeyCode = 0

            Case System.Windows.Forms.Keys.Escape
                eventArgs.Handled = True
                Call ExitBut_Click(ExitBut, New System.EventArgs())

            Case System.Windows.Forms.Keys.F3
                eventArgs.Handled = True
                If VB.Left(Me.ActiveControl.Name, 5) = "Ccode" Then
                    ' Keypr stays F3, so Activated copies the chosen code when this form regains
                    ' focus.
                    LbCompSrch.MdiParent = Main
                    LbCompSrch.Show()
                End If

            Case System.Windows.Forms.Keys.F10
                eventArgs.Handled = True
                Call SaveBut_Click(SaveBut, New System.EventArgs())
                KeyCode = 0

        End Select
        Keypr = KeyCode

    End Sub
	
	Private Sub SaveBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SaveBut.Click
		
		' Date and Hsxol are required in every mode except delete.
		If (Trim(Hdate.Text) = "" Or Trim(Hsxol.Text) = "") And Lbprog.Ergasia(29) <> 3 Then
			Call Lbmodule.ErrMess(11)
            Exit Sub
		End If
		Dim BackUp As Boolean = False
        On Error GoTo Err_Renamed
		Select Case Lbprog.Ergasia(29)
			Case 1, 4
                ' Turns "12/03" back into the stored "0312" (Mid 4,2 then Mid 1,2). A count of 1
                ' means the key already exists, so the insert is skipped.
                AdoRslt.Open("Select Count(*) From Hmerol Where Hdate='" & SqlText(Mid(Hdate.Text, 4, 2) & Mid(Hdate.Text, 1, 2)) & "' And Rtrim(Hetos)='" & SqlText(Trim(Hetos.Text)) & "' And Ccode='" & SqlText(Ccode.Text) & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
                If AdoRslt.Fields(0).Value = 1 Then
                    Call Lbmodule.ErrMess(7)
                    BackUp = True
                Else
                    MisCon.Execute("Insert Into Hmerol (Hdate,Hetos,Ccode,Hsxol) Values ('" & SqlText(Mid(Hdate.Text, 4, 2) & Mid(Hdate.Text, 1, 2)) & "','" & SqlText(Hetos.Text) & "','" & SqlText(Ccode.Text) & "','" & SqlText(Hsxol.Text) & "')", , ADODB.CommandTypeEnum.adCmdText)
                End If
                AdoRslt.Close()
			Case 2
				' Only Hsxol changes; the key fields keep the values from Gcode(29).
				MisCon.Execute("Update Hmerol Set Hsxol='" & SqlText(Hsxol.Text) & "' Where Hdate='" & SqlText(Mid(Lbprog.Gcode(29), 1, 4)) & "' And Rtrim(Hetos)='" & SqlText(Mid(Lbprog.Gcode(29), 5, 4)) & "' And Ccode='" & SqlText(Mid(Lbprog.Gcode(29), 9, 10)) & "'", , ADODB.CommandTypeEnum.adCmdText)
			Case 3
				MisCon.Execute("Delete From Hmerol Where Hdate='" & SqlText(Mid(Lbprog.Gcode(29), 1, 4)) & "' And Rtrim(Hetos)='" & SqlText(Mid(Lbprog.Gcode(29), 5, 4)) & "' And Ccode='" & SqlText(Mid(Lbprog.Gcode(29), 9, 10)) & "'", , ADODB.CommandTypeEnum.adCmdText)
		End Select
        On Error GoTo 0
		' BackUp is set by the duplicate count check and by the error handler, so the window stays
		' open after a duplicate.
		If Not BackUp Then
			Me.Close()
		End If
        Exit Sub
Err_Renamed:
        ' This error number is treated as a duplicate, just like the count check, so BackUp keeps
        ' the form open.
        If Err().Number = -2147217900 Then
            Call Lbmodule.ErrMess(7)
            BackUp = True
        Else
            Dim myErr As ErrObject = Err
            MsgBox(myErr.Number & " " & myErr.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ !!!")
        End If
        ' Execution resumes after the failing statement. Unless BackUp was set, the form still
        ' closes.
        Resume Next
		
	End Sub
	
	Private Sub Hdate_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Hdate.Enter
		
		Hdate.SelectionStart = 0
		Hdate.SelectionLength = Hdate.MaxLength
		
	End Sub
	
	''' <summary>
	''' Drops the slash when the third character is "/" ("12/03" becomes "1203"). The field is
	''' emptied if FixDate rejects the value, and at most five characters are kept.
	''' </summary>
	Private Sub Hdate_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Hdate.Leave
		
		Dim TmpDate As String
		
		TmpDate = Trim(Hdate.Text)
		If Mid(TmpDate, 3, 1) = "/" Then
			TmpDate = VB.Left(TmpDate, 2) & VB.Right(TmpDate, 2)
		End If
		If TmpDate <> "" And Not Lbmodule.FixDate(TmpDate) Then
			TmpDate = ""
		End If
		Hdate.Text = VB.Left(TmpDate, 5)
		
	End Sub
	
	Private Sub Hetos_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Hetos.Enter
		
		Hetos.SelectionStart = 0
		Hetos.SelectionLength = Hetos.MaxLength
		
	End Sub
	
	Private Sub Hetos_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Hetos.Leave
		
		' A year shorter than four characters is cleared.
		If VB.Len(Trim(Hetos.Text)) < 4 Then
			Hetos.Text = ""
		End If
		
	End Sub
	
	Private Sub Find_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Find.Click
		
		' Does nothing when Ccode is disabled. Otherwise it focuses Ccode first, because the F3
		' branch acts only when Ccode is the active control.
		If Not Ccode.Enabled Then
			Exit Sub
		End If
		Ccode.Focus()
        LbHmerDt_KeyDown(Me, New System.Windows.Forms.KeyEventArgs(System.Windows.Forms.Keys.F3))
		
	End Sub
	
	Private Sub Ccode_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ccode.Leave
		
        ' Runs on every exit from Ccode, including the direct call from Load.
        Lbprog.LoadFrmComp(Me, Ccode.Text, Cepon.Text)
		
	End Sub
End Class
