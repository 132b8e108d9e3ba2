Option Strict Off
Option Explicit On
Imports ADODB
Imports VB = Microsoft.VisualBasic
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

''' <summary>
''' Παράμετροι Εργαζομένων (ProgramMenu 471): the time-clock settings of one employee of the current
''' company, the Ergaz columns RolEnhm reads. ErolCod links the clock's code to the employee,
''' Eapok is the tolerance in minutes, Ebard holds up to three shifts as 10-character slots
''' ("HH:MMHH:MM", start and end) that replace the employee's schedule when set, and characters 1
''' to 9 of Eroloi are the flags RolEnhm tests; the rest of Eroloi is kept as it is.
''' </summary>
Partial Public Class RolErg
    Inherits System.Windows.Forms.Form
    Dim Rslt As New ADODB.Recordset
    Dim Keypr As Short
    Dim FldCnt As Short
    ' Eroloi as read, so that the characters past the nine flags are written back unchanged.
    Dim OldRoloi As String

    Private Sub ForAll_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If VB.Left(sender.Name, 4) <> "Find" And Not (TypeOf sender Is Button) Then Me.Activate()
    End Sub

    Private Sub Frm_Click(sender As System.Object, e As System.EventArgs) Handles Me.Click
        Me.Activate()
    End Sub

    Private Sub Find_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Find.Click
        Ecode.Focus()
        RolErg_KeyDown(Me, New System.Windows.Forms.KeyEventArgs(Keys.F3))
    End Sub

    Private Sub RolErg_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
        If Me.WindowState = FormWindowState.Minimized Then Exit Sub
        ' After the employee search Gcode(11) holds the company (characters 1-10) and the employee.
        If Keypr = Keys.F3 Then
            If VB.Left(Me.ActiveControl.Name, 5) = "Ecode" Then
                If Trim(VB.Left(Gcode(11), 10)) = Trim(Ccode.Text) Then
                    Ecode.Text = Trim(Mid(Gcode(11), 11, 10))
                    Ecode_Leave(Ecode, New System.EventArgs())
                    ErolCod.Focus()
                End If
            End If
        End If
        If Keypr = 0 Then Ecode.Focus()
    End Sub

    Private Sub RolErg_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim mainctrls As New List(Of Control)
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
        Me.Top = VB6.TwipsToPixelsY(150)
        Me.Left = VB6.TwipsToPixelsX(160)
        FixColors(Me)
        CountCtrls(Me, FldCnt)
        ' ProgramMenu is reached from the Ρολόι menu only with a current company.
        Ccode.Text = Scomp
        LoadFrmComp(Me, Ccode.Text, Cepon.Text)
        ClearErg()
    End Sub

    Private Sub ClearErg()
        Dim I As Short
        Eepon.Text = ""
        ErolCod.Text = ""
        Eapok.Text = "0"
        For I = 0 To 2
            BardApo(I).Text = ""
            BardEos(I).Text = ""
        Next
        For I = 0 To 8
            Flag(I).CheckState = CheckState.Unchecked
        Next
        OldRoloi = ""
        SaveBut.Enabled = False
    End Sub

    Private Sub Ecode_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ecode.Leave
        Dim I As Short
        If IsNothing(Rslt) Then Exit Sub
        ClearErg()
        If Trim(Ecode.Text) = "" Then Exit Sub
        Dim Cmd As New ADODB.Command
        Cmd.ActiveConnection = MisCon
        Cmd.CommandText = "Select Eepon,Eonoma,ErolCod,Eroloi,Eapok,Ebard From Ergaz Where Ccode=? And Ecode=?"
        Cmd.Parameters.Append(Cmd.CreateParameter("Ccode", DataTypeEnum.adVarWChar, ParameterDirectionEnum.adParamInput, 255, Trim(Ccode.Text)))
        Cmd.Parameters.Append(Cmd.CreateParameter("Ecode", DataTypeEnum.adVarWChar, ParameterDirectionEnum.adParamInput, 255, Trim(Ecode.Text)))
        Rslt.Open(Cmd, , CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
        If Rslt.RecordCount > 0 Then
            Eepon.Text = Trim(Rslt.Fields(0).Value & "") & " " & Trim(Rslt.Fields(1).Value & "")
            ErolCod.Text = Trim(Rslt.Fields(2).Value & "")
            OldRoloi = Rslt.Fields(3).Value & ""
            Eapok.Text = Val(Rslt.Fields(4).Value & "")
            For I = 0 To 8
                If Mid(OldRoloi, I + 1, 1) = "1" Then Flag(I).CheckState = CheckState.Checked
            Next
            ' Each shift is read at the positions FixBard reads: hours at 1 and 6, minutes at 4 and
            ' 9 of its 10-character slot.
            For I = 0 To 2
                If Trim(Mid(Rslt.Fields(5).Value & "", I * 10 + 1, 10)) <> "" Then
                    BardApo(I).Text = Mid(Rslt.Fields(5).Value & "", I * 10 + 1, 5)
                    BardEos(I).Text = Mid(Rslt.Fields(5).Value & "", I * 10 + 6, 5)
                End If
            Next
            SaveBut.Enabled = True
        Else
            ' An unknown employee code is cleared, not kept.
            Ecode.Text = ""
        End If
        Rslt.Close()
    End Sub

    Private Sub Eapok_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Eapok.Leave
        FixNumTxt(Eapok, 0, False)
        If Val(Eapok.Text) > 255 Then Eapok.Text = "255"
    End Sub

    Private Sub Bard_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles BardApo.Leave, BardEos.Leave
        Dim Box As TextBox = eventSender
        Dim T As String = Trim(Box.Text)
        ' A time is kept as HH:MM, e.g. "8" gives "08:00" and "0830" or "8:30" give "08:30"; anything
        ' else is cleared.
        If T <> "" Then
            If InStr(T, ":") = 0 Then
                If Len(T) <= 2 Then T = T & ":00" Else T = VB.Left(T, Len(T) - 2) & ":" & VB.Right(T, 2)
            End If
            If InStr(T, ":") = 2 Then T = "0" & T
            If Len(T) <> 5 Or Not IsNumeric(VB.Left(T, 2)) Or Not IsNumeric(VB.Right(T, 2)) Then
                T = ""
            ElseIf Val(VB.Left(T, 2)) > 23 Or Val(VB.Right(T, 2)) > 59 Then
                T = ""
            End If
        End If
        Box.Text = T
    End Sub

    Private Sub ExitBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ExitBut.Click
        Rslt = Nothing
        Me.Close()
    End Sub

    Private Sub RolErg_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        If Shift = 0 Then
            Select Case KeyCode
                Case System.Windows.Forms.Keys.Enter, System.Windows.Forms.Keys.Down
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
                Case System.Windows.Forms.Keys.F3
                    eventArgs.Handled = True
                    If VB.Left(Me.ActiveControl.Name, 5) = "Ecode" Then
                        ErgSrch.MdiParent = Main
                        ErgSrch.Show()
                    End If
                Case System.Windows.Forms.Keys.F10
                    eventArgs.Handled = True
                    SaveBut_Click(SaveBut, New System.EventArgs())
                    KeyCode = 0
            End Select
        End If
        Keypr = KeyCode
    End Sub

    Private Sub SaveBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SaveBut.Click
        Dim I As Short
        Dim Roloi As String, Bard As String = ""
        ' F10 calls this directly, so a disabled button (no employee loaded) is honoured here.
        If Not SaveBut.Enabled Then Exit Sub
        Roloi = VB.Left(OldRoloi & StrDup(20, "0"), 20)
        For I = 0 To 8
            Mid(Roloi, I + 1, 1) = IIf(Flag(I).CheckState = CheckState.Checked, "1", "0")
        Next
        ' Shifts are written as one slot each; with no shift at all Ebard stays empty and RolEnhm
        ' uses the schedule.
        For I = 0 To 2
            If BardApo(I).Text <> "" Or BardEos(I).Text <> "" Then
                Bard = Bard & VB.Left(BardApo(I).Text & "00:00", 5) & VB.Left(BardEos(I).Text & "00:00", 5)
            Else
                Bard = Bard & Space(10)
            End If
        Next
        If Trim(Bard) = "" Then Bard = ""
        On Error GoTo HndlError
        Dim Cmd As New ADODB.Command
        Cmd.ActiveConnection = MisCon
        Cmd.CommandType = CommandTypeEnum.adCmdText
        Cmd.CommandText = "Update Ergaz Set ErolCod=?,Eroloi=?,Eapok=?,Ebard=? Where Ccode=? And Ecode=?"
        Cmd.Parameters.Append(Cmd.CreateParameter("ErolCod", DataTypeEnum.adVarWChar, ParameterDirectionEnum.adParamInput, 255, Trim(ErolCod.Text)))
        Cmd.Parameters.Append(Cmd.CreateParameter("Eroloi", DataTypeEnum.adVarWChar, ParameterDirectionEnum.adParamInput, 255, Roloi))
        Cmd.Parameters.Append(Cmd.CreateParameter("Eapok", DataTypeEnum.adInteger, ParameterDirectionEnum.adParamInput, 0, CInt(Val(Eapok.Text))))
        Cmd.Parameters.Append(Cmd.CreateParameter("Ebard", DataTypeEnum.adVarWChar, ParameterDirectionEnum.adParamInput, 255, Bard))
        Cmd.Parameters.Append(Cmd.CreateParameter("Ccode", DataTypeEnum.adVarWChar, ParameterDirectionEnum.adParamInput, 255, Trim(Ccode.Text)))
        Cmd.Parameters.Append(Cmd.CreateParameter("Ecode", DataTypeEnum.adVarWChar, ParameterDirectionEnum.adParamInput, 255, Trim(Ecode.Text)))
        Cmd.Execute()
        ' The form stays open for the next employee.
        Ecode.Text = ""
        ClearErg()
        Ecode.Focus()
        Exit Sub
HndlError:
        MsgBox(Err.Number & " " & Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
        On Error GoTo 0
    End Sub
End Class
