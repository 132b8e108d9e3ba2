' Edits one ErgPlhr row, made of a year, a month and two amounts, in a mode taken from
' Ergasia(27): 1 and 4 insert a new row, 2 updates the amounts, and 3 deletes the row. Load reads
' the existing row using the fixed-width key in Gcode(27), and SaveBut_Click writes to MisCon.
' Insert and copy build their key from Gcode(11), while update and delete use Gcode(27). Amounts
' are shown divided by 100 and stored multiplied by 100. Enter, Down and Up move between fields,
' Escape exits, and F10 saves.
Option Strict Off
Option Explicit On
Imports ADODB
Public Class ErgPlhrDt
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Single recordset that Load and SaveBut_Click each open and close in turn, so it must be
    ''' closed before the next Open.
    ''' </summary>
    Dim AdoRslt As New Recordset
    ''' <summary>
    ''' KeyPr holds the last unhandled key code and is read by Activated. FldCnt is filled by
    ''' CountCtrls and passed to the Lbmodule navigation calls.
    ''' </summary>
    Dim KeyPr, FldCnt As Short
    <System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
        'Add any initialization after the InitializeComponent() call.
        MdiParent = Main
        Main.Show()
    End Sub
    Private Sub ErgPlhrDt_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
        ' Dplhr is focused only when no unhandled key is pending, so reactivating the form after a
        ' keystroke does not steal focus.
        If KeyPr = 0 Then
            Dplhr.Focus()
        End If
    End Sub
    Private Sub ForAll_Click(ByVal sender As Object, ByVal e As EventArgs)
        ' A click on any control re-activates the form, except for Buttons and controls whose name
        ' starts with "Find".
        If Microsoft.VisualBasic.Left(sender.Name, 4) <> "Find" And Not TypeOf sender Is Button Then Activate()
    End Sub
    Private Sub Frm_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Click
        Activate()
    End Sub

    Private Function SqlTxt(ByVal Txt As String) As String
        ' Doubles each single quote so the value can sit inside an SQL string literal, for example
        ' ab'c becomes ab''c.
        Return Replace(Txt, "'", "''")
    End Function

    Private Sub ErgPlhrDt_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim Ictl As Control
        On Error GoTo L0
        Dim CtlList As New List(Of Control)
        ' Walks every control, nested ones included, in tab order until GetNextControl returns
        ' Nothing, so each one gets the shared click handler.
        Ictl = Me.GetNextControl(Me, True)
        CtlList.Add(Ictl)
        Do While Ictl IsNot Nothing
            Ictl = Me.GetNextControl(Ictl, True)
            If Ictl IsNot Nothing Then
                CtlList.Add(Ictl)
            End If
        Loop
        For Each Ictl In CtlList
            AddHandler Ictl.Click, New System.EventHandler(AddressOf ForAll_Click)
        Next Ictl

        KeyPr = 0
        CountCtrls(Me, FldCnt)
        ' Centres the form in the main window's client area.
        Me.Left = CInt((MainClWid - Me.Width) / 2)
        Me.Top = CInt((MainClHei - Me.Height) / 2)

        FixColors((Me))
        ' The mode number picks the button caption, and the window title is built from that
        ' caption.
        Select Case Ergasia(27)
            Case 1
                SaveBut.Text = "Εισαγωγή"
            Case 2
                SaveBut.Text = "Μεταβολή"
            Case 3
                SaveBut.Text = "Διαγραφή"
            Case 4
                SaveBut.Text = "Αντιγραφή"
        End Select
        Me.Text = (SaveBut.Text & " Πληρωτέων")

        If Ergasia(27) <> 1 Then
            On Error GoTo L1
            ' The key in Gcode(27) is split by position: characters 1–10 are Ccode, 11–20 Ecode,
            ' 21–24 Petos and 25–26 Pmon. Errors in this Open jump to L1, which closes the form.
            AdoRslt.Open("Select * From ErgPlhr Where Ccode='" & SqlTxt(Trim(Mid(Gcode(27), 1, 10))) & "' And " & "Ecode='" & SqlTxt(Trim(Mid(Gcode(27), 11, 10))) & "' And " & "Petos=" & Val(Mid(Gcode(27), 21, 4)) & " And Pmon=" & Val(Trim(Mid(Gcode(27), 25, 2))), MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly, -1)
            On Error GoTo L0
            If AdoRslt.RecordCount > 0 Then
                ' Fields are read by position, and the two amount fields are divided by 100, so a
                ' stored 12345 is shown as 123.45 with two decimals by FixNumTxt.
                Detos.Text = AdoRslt.Fields(2).Value
                Dmon.Text = AdoRslt.Fields(5).Value
                Dplhr.Text = AdoRslt.Fields(3).Value / 100
                FixNumTxt(Dplhr, 2, True)
                DproPlhr.Text = AdoRslt.Fields(4).Value / 100
                FixNumTxt(DproPlhr, 2, True)
            Else
                ' No matching row means there is nothing to edit, so ErrMess 8 is shown and the
                ' close is queued until Load finishes.
                ErrMess(8, "", "", 0)
                Me.BeginInvoke(New MethodInvoker(AddressOf Me.Close))
            End If
            AdoRslt.Close()
        Else
            ' A new row defaults to the year and month of Sdate with zero amounts.
            Detos.Text = Year(Sdate)
            Dmon.Text = Month(Sdate)
            Dplhr.Text = "0,00"
            DproPlhr.Text = "0,00"
        End If
        ' Year and month form part of the key, so they can be edited only in insert and copy
        ' modes. Update and delete act on the row named by Gcode(27).
        Detos.Enabled = Ergasia(27) = 1 Or Ergasia(27) = 4
        Dmon.Enabled = Ergasia(27) = 1 Or Ergasia(27) = 4


        On Error GoTo 0
        Exit Sub
L0:
        ' With Resume Next, any other error in Load is shown and execution carries on with the
        ' following line.
        MsgBox(Err.Number & " " & Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ !!!")
        Resume Next
L1:
        ' A failed lookup is reported and the form is closed after Load returns.
        MsgBox(Err.Number & " " & Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ !!!")
        Me.BeginInvoke(New MethodInvoker(AddressOf Me.Close))
        Exit Sub
    End Sub

    Private Sub ExitBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ExitBut.Click
        AdoRslt = Nothing
        Me.Close()
    End Sub

    Private Sub ErgPlhrDt_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Dim keycode As Short = eventArgs.KeyCode

        Select Case keycode
            Case System.Windows.Forms.Keys.Down, System.Windows.Forms.Keys.Enter
                eventArgs.Handled = True
                ' Enter and Down move to the next field and Up to the previous one. Clearing
                ' keycode leaves KeyPr at 0 for these keys.
                Lbmodule.KeyDown(Me, FldCnt, Me.ActiveControl.TabIndex, True)
                keycode = 0
            Case System.Windows.Forms.Keys.Up
                eventArgs.Handled = True
                Lbmodule.KeyUp(Me, FldCnt, Me.ActiveControl.TabIndex, True)
                keycode = 0
            Case System.Windows.Forms.Keys.Escape
                eventArgs.Handled = True
                ExitBut_Click(ExitBut, New System.EventArgs())
            Case System.Windows.Forms.Keys.F10
                eventArgs.Handled = True
                SaveBut_Click(SaveBut, New System.EventArgs())
                keycode = 0
        End Select
        KeyPr = keycode
    End Sub

    Private Sub SaveBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SaveBut.Click
        Dim CanUnl As Boolean
        ' Year and first amount must be filled in, except in delete mode, where the fields are not
        ' used.
        If (Trim(Detos.Text) = "" Or Trim(Dplhr.Text) = "") And Ergasia(27) <> 3 Then
            ErrMess(11, "", "", 0)
            Exit Sub
        End If
        CanUnl = 0
        On Error GoTo L0
        Select Case Ergasia(27)
            Case 1, 4
                AdoRslt.Open("Select Count(*) From ErgPlhr Where Ccode='" & SqlTxt(Trim(Mid(Gcode(11), 1, 10))) & "' And " & "Ecode='" & SqlTxt(Trim(Mid(Gcode(11), 11, 10))) & "' And " & "Petos=" & Val(Detos.Text) & " And Pmon=" & Val(Dmon.Text), MisCon, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockReadOnly, -1)
                ' A count of 1 means the key already exists, so ErrMess 7 is shown and nothing is
                ' inserted.
                If AdoRslt.Fields(0).Value = 1 Then
                    ErrMess(7, "", "", 0)
                Else
                    ' Amounts are multiplied by 100 and rounded by CLng, so 123.45 is stored as
                    ' 12345.
                    MisCon.Execute("Insert Into ErgPlhr (Ccode,Ecode,Petos,Pplhr,PproPlhr,Pmon) " & "Values (" & "'" & SqlTxt(Trim(Mid(Gcode(11), 1, 10))) & "'," & "'" & SqlTxt(Trim(Mid(Gcode(11), 11, 10))) & "'," & Val(Detos.Text) & "," & CLng(Dplhr.Text * 100) & "," & CLng(DproPlhr.Text * 100) & "," & Val(Trim(Dmon.Text)) & ")", , CommandTypeEnum.adCmdText)
                End If
                AdoRslt.Close()
            Case 2
                MisCon.Execute("Update ErgPlhr Set " & "Pplhr=" & CLng(Dplhr.Text * 100) & "," & "PproPlhr=" & CLng(DproPlhr.Text * 100) & " Where " & "Ccode='" & SqlTxt(Mid(Gcode(27), 1, 10)) & "' And " & "Ecode='" & SqlTxt(Trim(Mid(Gcode(27), 11, 10))) & "' And " & "Petos=" & Val(Trim(Mid(Gcode(27), 21, 4))) & " And Pmon=" & Val(Trim(Mid(Gcode(27), 25, 2))), , CommandTypeEnum.adCmdText)
            Case 3
                MisCon.Execute("Delete From ErgPlhr " & "Where " & "Ccode='" & SqlTxt(Trim(Mid(Gcode(27), 1, 10))) & "' And " & "Ecode='" & SqlTxt(Trim(Mid(Gcode(27), 11, 10))) & "' And " & "Petos=" & Val(Mid(Gcode(27), 21, 4)) & " And Pmon=" & Val(Trim(Mid(Gcode(27), 25, 2))), , CommandTypeEnum.adCmdText)
        End Select
        On Error GoTo 0
        ' The form closes after a save unless the handler set CanUnl, which keeps it open so the
        ' user can change the key.
        If Not CanUnl Then Me.Close()
        Exit Sub
L0:
        ' This error code gets ErrMess 7, the same message the count check gives for an existing
        ' key. Any other error is shown raw, and Resume Next continues after the failing line.
        If Err.Number = -2147217900 Then
            ErrMess(7, "", "", 0)
            CanUnl = 1
        Else
            MsgBox(Err.Number & " " & Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ !!!")
        End If
        Resume Next
    End Sub

    Private Sub Dplhr_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Dplhr.Enter
        Dplhr.SelectionStart = 0
        ' Selecting the whole text on entry lets typing replace the value.
        Dplhr.SelectionLength = Dplhr.MaxLength
    End Sub

    Private Sub Dplhr_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Dplhr.Leave
        ' Reformats the amount to two decimals when focus leaves.
        FixNumTxt(Dplhr, 2, True)
    End Sub

    Private Sub Detos_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Detos.Enter
        Detos.SelectionStart = 0
        Detos.SelectionLength = Detos.MaxLength
    End Sub

    Private Sub Detos_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Detos.Leave
        FixNumTxt(Detos, 0, False)
    End Sub

    Private Sub DproPlhr_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DproPlhr.Enter
        DproPlhr.SelectionStart = 0
        DproPlhr.SelectionLength = DproPlhr.MaxLength
    End Sub

    Private Sub DproPlhr_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DproPlhr.Leave
        FixNumTxt(DproPlhr, 2, True)
    End Sub

    Private Sub Dmon_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Dmon.Enter
        Dmon.SelectionStart = 0
        Dmon.SelectionLength = Dmon.MaxLength
    End Sub

    Private Sub Dmon_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Dmon.Leave
        FixNumTxt(Dmon, 0, False)
        ' Out-of-range months become 1, so 13 or an empty box, which Val turns into 0, both end up
        ' as 1.
        If Val(Dmon.Text) = 0 Or Val(Dmon.Text) > 12 Then Dmon.Text = "1"
    End Sub

End Class
