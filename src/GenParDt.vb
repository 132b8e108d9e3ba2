' Lets the user view and change one path kept in the GenParam table. On load, the first field of
' the first GenParam record fills the EsoAppl box. Find can replace that value with a .bt file
' picked from a dialog. Save writes the trimmed text back through a parameterised update and then
' closes the form. Escape and F10 run Exit and Save, and Keypr records the last key so that
' activation moves focus to EsoAppl only when it is zero.
Option Strict Off
Option Explicit On

Imports ADODB
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Partial Public Class GenParDt
	Inherits System.Windows.Forms.Form
	Dim Rslt As New ADODB.Recordset

	''' <summary>
	''' Last key seen by KeyDown; it is zero after load or after an F10 save, which lets Activated
	''' put focus back on EsoAppl.
	''' </summary>
	Dim Keypr As Short


	Private Sub Find_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Find.Click
        On Error GoTo HndlError
        ComDlgOpen.FileName = "Appl.Bt"
        ComDlgOpen.Filter = "Ταυτότητα (Bt)|*.bt"
        ComDlgOpen.FilterIndex = 1
        If ComDlgOpen.ShowDialog() = Windows.Forms.DialogResult.Cancel Then
            Exit Sub
        Else
            EsoAppl.Text = ComDlgOpen.FileName
        End If
        Exit Sub

HndlError:
        MsgBox(Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
        EsoAppl.Text = ""
        On Error GoTo 0
    End Sub


    Private Sub GenParDt_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
        If Me.WindowState = FormWindowState.Minimized Then Exit Sub
        If Keypr = 0 Then EsoAppl.Focus()
    End Sub


    Private Sub ForAll_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Clicking a control re-activates the form, except for Buttons and controls whose name
        ' starts with Find.
        If Microsoft.VisualBasic.Left(sender.Name, 4) <> "Find" And Not (TypeOf sender Is Button) Then Me.Activate()
    End Sub
    Private Sub Frm_Click(sender As System.Object, e As System.EventArgs) Handles Me.Click
        Me.Activate()
    End Sub

    Private Sub GenParDt_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        On Error GoTo HndlError
        Dim mainctrls As List(Of Control) = New List(Of Control)
        ' Walks the whole tab order, nested controls included, so every control gets the shared
        ' click handler.
        Dim tmpcntrl As Control = Me.GetNextControl(Me, True)
        mainctrls.Add(tmpcntrl)
        While tmpcntrl IsNot Nothing
            tmpcntrl = Me.GetNextControl(tmpcntrl, True)
            If Not tmpcntrl Is Nothing Then mainctrls.Add(tmpcntrl)
        End While
        For Each tmpcntrl In mainctrls
            AddHandler tmpcntrl.Click, AddressOf ForAll_Click
        Next

        Keypr = 0

        Me.Left = VB6.TwipsToPixelsX(10)
        Me.Top = VB6.TwipsToPixelsY(50)
        Lbmodule.FixColors(Me)

        EsoAppl.AutoSize = False
        EsoAppl.Height = 18

        Rslt.Open("Select * From GenParam", Lbmodule.MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
        ' Only the first column of the first record is read; with no rows, the box keeps its
        ' designer text.
        If Rslt.RecordCount > 0 Then EsoAppl.Text = Trim(Rslt.Fields(0).Value)
        Rslt.Close()
        On Error GoTo 0
        Exit Sub
HndlError:
        MsgBox(Err.Number & " " & Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
        ' Resume Next reports each failing line and carries on, so the form still opens after a
        ' database error.
        Resume Next
    End Sub

    Private Sub ExitBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ExitBut.Click
        Rslt = Nothing
        Me.Close()
    End Sub

    Private Sub GenParDt_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode

        Select Case KeyCode
            Case System.Windows.Forms.Keys.Escape
                eventArgs.Handled = True
                ExitBut_Click(ExitBut, New System.EventArgs())
            Case System.Windows.Forms.Keys.F10
                eventArgs.Handled = True
                SaveBut_Click(SaveBut, New System.EventArgs())
                ' Clearing KeyCode makes Keypr zero after F10, so the next activation refocuses
                ' EsoAppl.
                KeyCode = 0
        End Select
        Keypr = KeyCode
    End Sub

    Private Sub SaveBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SaveBut.Click
        On Error GoTo HndlError
        Dim Cmd As New ADODB.Command
        Cmd.ActiveConnection = Lbmodule.MisCon
        ' The update has no Where clause, so the value is written to every GenParam row.
        Cmd.CommandText = "Update GenParam Set EsoAppl=?"
        Cmd.CommandType = CommandTypeEnum.adCmdText
        Cmd.Parameters.Append(Cmd.CreateParameter("EsoAppl", DataTypeEnum.adVarWChar, ParameterDirectionEnum.adParamInput, 255, Trim(EsoAppl.Text)))
        Cmd.Execute()
        Me.Close()

        Exit Sub
HndlError:
        MsgBox(Err.Number & " " & Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
        ' Resuming after a failed Execute reaches Me.Close, so the form closes even when the save
        ' fails.
        Resume Next
    End Sub
End Class
