' Adds, changes, copies or deletes one row of the Jobs table (Jcode, Jper) in an MDI child form
' whose mode comes from Ergasia(17): modes 1 and 4 insert, 2 updates and 3 deletes. Load reads the
' row keyed by Gcode(17) unless inserting, and in update or delete mode counts Oik rows that use
' that code. SaveBut_Click then runs one parameterized command through MisCon and closes the form.
' Keys move focus between fields, save on F10 and close on Escape, and the last key pressed
' decides whether Activated resets focus.
Imports Microsoft.VisualBasic.Compatibility

Public Class JobDt
	Inherits System.Windows.Forms.Form
	Dim AdoRslt As New ADODB.Recordset
	Dim RstRslt As New ADODB.Recordset
	
	Dim Keypr As Short
	Dim FldCnt As Short
	Dim Pos As Byte

    ''' <summary>
    ''' Set in Load when Oik rows reference the loaded Jcode; in delete mode that disables SaveBut.
    ''' </summary>
    Dim RecUsed As Boolean 'DB field in use?

	Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
		MdiParent = Main
		Main.Show()
	End Sub

    Private Sub JobDt_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
        If Me.WindowState = FormWindowState.Minimized Then Exit Sub
        ' Keypr holds the last key from JobDt_KeyDown; Enter, Up, Down and F10 store 0, so focus
        ' is reset after them, but not after a key such as Escape that stores its own code.
        If Keypr = 0 Then
            If Not Jcode.Enabled Then
                Jper.Focus()
            Else
                Jcode.Focus()
            End If
        End If
    End Sub

    Private Sub ForAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim snd As Control : snd = sender
        ' Clicking any control except a Button or one whose name starts with "Find" activates the
        ' form.
        If Strings.Left(sender.Name, 4) <> "Find" And Not TypeOf sender Is Button Then Activate()
    End Sub

    Private Sub Frm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Click
        Activate()
    End Sub

    Private Sub AddPar(ByVal Cmd As ADODB.Command, ByVal Val As String)
        ' Parameters are positional and must be appended in the order of the '?' marks; the size
        ' is at least 1, so an empty string gets size 1 instead of 0.
        Cmd.Parameters.Append(Cmd.CreateParameter("", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, Math.Max(Len(Val), 1), Val))
    End Sub

    Private Sub JobDt_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' Any error shows its number and text, then Resume Next continues with the following
        ' statement.
        On Error GoTo L0
        Dim Lst As List(Of Control) = New List(Of Control)
        ' Walks every control in tab order so that each one gets the ForAll_Click handler.
        Dim ctl As Control = Me.GetNextControl(Me, True)
        Dim Cmd As ADODB.Command
        Lst.Add(ctl)
        Do Until ctl Is Nothing
            ctl = Me.GetNextControl(ctl, True)
            If ctl IsNot Nothing Then Lst.Add(ctl)
        Loop
        For Each con As Control In Lst
            AddHandler con.Click, AddressOf ForAll_Click
        Next
        Keypr = 0
        RecUsed = False

        FindNextWind(False, Pos)

        ' When FindNextWind leaves Pos at 255 the form is centred; otherwise it takes the twip
        ' position stored in WinPos(1, Pos).
        If Pos = 255 Then
            Me.Left = CInt((MainClWid - Me.Width) / 2)
            Me.Top = CInt((MainClHei - Me.Height) / 2)
        Else
            Me.Left = VB6.TwipsToPixelsX(WinPos(1, Pos).Left)
            Me.Top = VB6.TwipsToPixelsY(WinPos(1, Pos).Top)
        End If

        FixColors(Me)

        Select Case Ergasia(17)
            Case 1
                SaveBut.Text = "Εισαγωγή"
            Case 2
                SaveBut.Text = "Μεταβολή"
            Case 3
                SaveBut.Text = "Διαγραφή"
            Case 4
                SaveBut.Text = "Αντιγραφή"
        End Select
        Me.Text = SaveBut.Text & " Φάσης"

        CountCtrls(Me, FldCnt)

        If Ergasia(17) <> 1 Then
            Cmd = New ADODB.Command
            Cmd.ActiveConnection = MisCon
            Cmd.CommandText = "Select * From Jobs Where Jcode=?"
            AddPar(Cmd, Gcode(17))
            AdoRslt.Open(Cmd, , ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
            If AdoRslt.RecordCount > 0 Then
                ' Copy mode (4) leaves Jcode blank so a new code is typed, but still fills Jper
                ' from the source row.
                If Ergasia(17) <> 4 Then Jcode.Text = Trim(AdoRslt.Fields(0).Value)
                Jper.Text = Trim(AdoRslt.Fields(1).Value)
            Else
                ErrMess(8, "", "", 0)
                ' The close is queued to run after Load returns instead of being called during
                ' Load.
                Me.BeginInvoke(New MethodInvoker(AddressOf Close))
            End If
            AdoRslt.Close()
        End If

        Jcode.Enabled = (Ergasia(17) = 1 Or Ergasia(17) = 4)

        If Ergasia(17) <> 1 And Ergasia(17) <> 4 Then

            Cmd = New ADODB.Command
            Cmd.ActiveConnection = MisCon
            Cmd.CommandText = "Select Count(*) From Oik Where Jcode=?"
            AddPar(Cmd, Gcode(17))
            AdoRslt.Open(Cmd, , ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
            RecUsed = (AdoRslt.Fields(0).Value > 0)
            AdoRslt.Close()

            ' A code in use blocks only deletion; in update mode SaveBut stays enabled.
            If RecUsed Then SaveBut.Enabled = (Ergasia(17) <> 3)
        End If

        On Error GoTo 0
        Exit Sub
L0:
        MsgBox(Err.Number & " " & Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ !!!") : Resume Next

    End Sub

	Private Sub ExitBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ExitBut.Click
		Me.Close()
	End Sub

	Private Sub JobDt_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		Select Case KeyCode
			Case System.Windows.Forms.Keys.Enter
                eventArgs.Handled = True : Lbmodule.KeyDown(Me, FldCnt, Me.ActiveControl.TabIndex, True) : KeyCode = 0
            Case System.Windows.Forms.Keys.Down
                eventArgs.Handled = True : Lbmodule.KeyDown(Me, FldCnt, Me.ActiveControl.TabIndex, True) : KeyCode = 0
            Case System.Windows.Forms.Keys.Up
                eventArgs.Handled = True : Lbmodule.KeyUp(Me, FldCnt, Me.ActiveControl.TabIndex, True) : KeyCode = 0
			Case System.Windows.Forms.Keys.Escape
                eventArgs.Handled = True : ExitBut_Click(ExitBut, New System.EventArgs())
            Case System.Windows.Forms.Keys.F10
                eventArgs.Handled = True : SaveBut_Click(SaveBut, New System.EventArgs()) : KeyCode = 0
		End Select
		' For example, Escape stores its key code, so the next Activated leaves focus where it is.
		Keypr = KeyCode
	End Sub

	Private Sub JobDt_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
		' Zeroes the position of the WinPos entry this form used; a centred form (Pos 255) has no
		' entry.
		If Pos <> 255 Then
			WinPos(1, Pos).Top = 0
			WinPos(1, Pos).Left = 0
		End If
		AdoRslt = Nothing
		RstRslt = Nothing
    End Sub

    Private Sub SaveBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SaveBut.Click
        Dim rslt As String
        Dim ExFl As Boolean
        Dim Cmd As New ADODB.Command

        ' F10 reaches this method directly, so a disabled button must still be checked here.
        If Not SaveBut.Enabled Then Exit Sub

        If Ergasia(17) <> 3 Then
            ' Deletion needs no field check because only Jcode is sent, and that comes from the
            ' loaded row.
            If Trim(Jcode.Text) = "" Or Trim(Jper.Text) = "" Then ErrMess(11, "", "", 0) : Exit Sub
        End If

        ExFl = False
        On Error GoTo L0
        Select Case Ergasia(17)
            Case 1, 4
                rslt = "Insert Into Jobs (Jcode,Jper) Values (?,?)"
                AddPar(Cmd, Jcode.Text) : AddPar(Cmd, Jper.Text)
            Case 2
                rslt = "Update Jobs Set Jper=? Where Jcode=?"
                ' Jper comes first because its '?' comes before Jcode's in the UPDATE text.
                AddPar(Cmd, Jper.Text) : AddPar(Cmd, Jcode.Text)
            Case 3
                rslt = "Delete From Jobs Where Jcode=?"
                AddPar(Cmd, Jcode.Text)
        End Select

        Cmd.ActiveConnection = MisCon
        Cmd.CommandText = rslt
        Cmd.Execute(, , ADODB.CommandTypeEnum.adCmdText)
        On Error GoTo 0
        If Not ExFl Then Me.Close()
        Exit Sub
L0:
        ' Only this error number shows ErrMess 7 and keeps the form open through ExFl; any other
        ' error shows a message, and the form then closes anyway because Resume Next returns to
        ' the ExFl check.
        If Err.Number = -2147217900 Then
            ErrMess(7, "", "", 0) : ExFl = True
        Else
            MsgBox(Err.Number & " " & Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ !!!")
        End If
        Resume Next

    End Sub

End Class
