' Lets the user edit the SQL Server address, user, password and backup path kept in Appl. Load
' copies Appl into the fields, and Save writes them back, calls LoadAppl, sets ContCon True and
' hides the form. Exit or Escape sets ContCon False and hides it. Enter, Down and Up move focus
' through Lbmodule using FldCnt, and F10 saves.
Option Strict Off
Option Explicit On

Public Class SqlParam
	Inherits System.Windows.Forms.Form
	Dim KeyPr As Short
	Dim FldCnt As Short
	
	
	Private Sub ExitBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ExitBut.Click
        ContCon = False
        Me.Hide()
	End Sub
	
	Private Sub Find_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Find.Click
        ' Any error from the file dialog jumps to L0, so SqlPath keeps its old text.
        On Error GoTo L0

        ComDlgOpen.Title = "Περιοχή Backup SqlServer"
        ComDlgOpen.FileName = "C:\MisAna.Bak"
        If ComDlgOpen.ShowDialog = Windows.Forms.DialogResult.OK Then
            SqlPath.Text = ComDlgOpen.FileName
        End If
        Exit Sub
L0:
        On Error GoTo 0
	End Sub
	
	Private Sub SqlParam_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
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
        ' KeyPr is zero after navigation keys or F10, but Escape keeps its own code.
        KeyPr = KeyCode
	End Sub

	Private Sub SqlParam_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Me.Top = (MainClHei - Me.Height) / 2
        Me.Left = (MainClWid - Me.Width) / 2
        Me.Text = Me.Text & " (SqlServer)"
        ' FldCnt is counted here, before any KeyDown navigation reads it.
        Lbmodule.CountCtrls(Me, FldCnt)
        IpAddress.Text = Trim(Appl.IpAddr1) & Trim(Appl.IpAddr2)
        SqlUser.Text = Trim(Appl.SqlUser)
        SqlPass.Text = Trim(Appl.SqlPass)
        SqlPath.Text = Trim(Appl.SqlPath)
        ' The password box shows only when Suser is 9 or MasterCode is set.
        SqlPass.Visible = (Suser = 9) Or MasterCode
        ContCon = False
	End Sub
	
	Private Sub SaveBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SaveBut.Click
        ' The address is split into two 15-character halves: 20 characters become IpAddr1 with
        ' 1–15 and IpAddr2 with 16–20, and text past 30 characters is dropped.
        Appl.IpAddr1 = Mid(IpAddress.Text, 1, 15)
        Appl.IpAddr2 = Mid(IpAddress.Text, 16, 15)
        Appl.SqlUser = SqlUser.Text
        Appl.SqlPass = SqlPass.Text
        Appl.SqlPath = SqlPath.Text
        Dim R As Boolean
        R = False
        ' If LoadAppl returns False, End stops the whole application.
        If LoadAppl(False, R) = False Then End
        ContCon = True
        Me.Hide()
	End Sub
End Class
