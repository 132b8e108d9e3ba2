' Drives a form that deletes one year's records for a range of codes, in one of two tables chosen
' by each code's TmAuto flag. Code boxes are checked against Tmima when focus leaves them, F3
' opens a search form whose pick is read back on reactivation, and F10 or the first toolbar item
' runs the deletion. The last key pressed is kept in Keypr so that the Activated handler knows
' whether it is returning from a search. The Load handler wires a click handler to every control
' and sets the defaults.
Option Explicit On

Imports System
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility
Imports dao = Microsoft.Office.Interop.Access.Dao
Imports ADODB
Imports Microsoft.Office.Interop

Partial Public Class MasDelTm

    Dim Sql As String
    ''' <summary>
    ''' Form-level recordset used by DelTmima; its ExitPol block closes it if an error left it open.
    ''' </summary>
    Dim RstRslt As New Recordset
    ''' <summary>
    ''' Last key handled by the KeyDown handler: F3 stays set after a search is opened, Enter, Up,
    ''' Down and F10 reset it to 0.
    ''' </summary>
    Dim Keypr As Short
    ''' <summary>
    ''' Filled by CountCtrls on load and passed to the Lbmodule navigation calls in the KeyDown
    ''' handler.
    ''' </summary>
    Dim FldCnt As Short

    Private Sub Etos_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Etos.Enter
        Etos.SelectionStart = 0
        Etos.SelectionLength = Etos.MaxLength
    End Sub

    Private Sub Etos_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Etos.Leave
        FixNumTxt(Etos, 0, False)
        ' A year shorter than four characters, such as "23", is replaced with the year of Sdate.
        If Len(Trim(Etos.Text)) < 4 Then
            Etos.Text = CStr(Year(Sdate))
        End If
    End Sub

    Private Sub TmCod_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Tmcod.Leave
        Dim RstSql As New Recordset
        ' Index 0 and 1 hold the start and end codes and index 2 holds a pattern.
        Dim iComp As Short = Tmcod.GetIndex(DirectCast(eventSender, TextBox))

        Select Case iComp
            Case 0, 1
                If Trim(Tmcod(iComp).Text) = "" Then
                    TmPer(iComp).Text = ""
                    Exit Sub
                End If

                ' Quotes are doubled so a code containing an apostrophe cannot end the SQL literal
                ' early.
                RstSql.Open("Select TmPer From Tmima Where Ccode='" & Replace(Trim(Ccode.Text), "'", "''") & "'" & " And TmCod='" & Replace(Trim(Tmcod(iComp).Text), "'", "''") & "'", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
                If RstSql.RecordCount > 0 Then
                    TmPer(iComp).Text = CStr(RstSql.Fields(0).Value)
                Else
                    Tmcod(iComp).Text = ""
                    TmPer(iComp).Text = ""
                End If
                RstSql.Close()
                RstSql = Nothing
            Case 2
                Tmcod(2).Text = Trim(Tmcod(2).Text)
                ' Pads the pattern with asterisks to four characters, so "A1" becomes "A1**" and
                ' an empty box becomes "****".
                Tmcod(2).Text = Tmcod(2).Text & New String("*", 4 - Len(Tmcod(2).Text))
        End Select
    End Sub

    Private Sub Exodos()
        RstRslt = Nothing
        Me.Close()
    End Sub

    Private Sub Find_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Find.Click
        ' Reads the fifth character of the button name, so a button named "Find1" focuses Tmcod(1)
        ' before F3 is simulated.
        Dim Index As Short = CShort(Mid(eventSender.name, 5, 1))
        Tmcod(Index).Focus()
        MasDelTm_KeyDown(Me, New KeyEventArgs(Keys.F3))

    End Sub

    Private Sub MasDelTm_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated

        If Me.WindowState = System.Windows.Forms.FormWindowState.Minimized Then Exit Sub

        ' Keypr is still F3 only if a search form was opened from a code box, so this branch runs
        ' when focus returns from that search.
        If Keypr = Keys.F3 Then
            Select Case VB.Left(Me.ActiveControl.Name, 5)
                Case "Tmcod"
                    Dim iComp As Short = Tmcod.GetIndex(DirectCast(Me.ActiveControl, TextBox))
                    If Trim(Gcode(24)) <> "" Then
                        ' Takes the four characters starting at position 11 of Gcode(24), then
                        ' runs the leave check to fill TmPer.
                        Tmcod(iComp).Text = Trim(VB.Mid(Gcode(24), 11, 4))
                        TmCod_Leave(Tmcod(iComp), New System.EventArgs())
                    End If
                    If iComp = 0 Then
                        Tmcod(1).Focus()
                    Else
                        Tmcod(2).Focus()
                    End If
            End Select

        End If

        ' Keypr is 0 after Load and after Enter, Up, Down or F10, so in those cases focus returns
        ' to the first code box.
        If Keypr = 0 Then
            Tmcod(0).Focus()
        End If

    End Sub
    Private Sub ForAll_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Clicking any control other than the Find buttons or a Button reactivates the form, which
        ' runs the Activated handler.
        If VB.Left(sender.Name, 4) <> "Find" And Not TypeOf sender Is Button Then Me.Activate()
    End Sub
    Private Sub Frm_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Click
        Me.Activate()
    End Sub
    Private Sub MasDelTm_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        Dim ctlList As List(Of Control) = New List(Of Control)
        ' Walks the controls in tab order until GetNextControl returns Nothing.
        Dim ctl As Control = Me.GetNextControl(Me, True)
        ctlList.Add(ctl)
        Do While Not (ctl Is Nothing)
            ctl = Me.GetNextControl(ctl, True)
            If ctl IsNot Nothing Then ctlList.Add(ctl)
        Loop
        For Each ctl In ctlList
            AddHandler ctl.Click, AddressOf Me.ForAll_Click
        Next ctl

        Me.Top = CInt(VB6.TwipsToPixelsY(150))
        Me.Left = CInt(VB6.TwipsToPixelsX(160))
        Keypr = 0
        FixColors(Me)
        CountCtrls(Me, FldCnt)

        Etos.Text = CStr(Year(Sdate))
        Tmcod(2).Text = "****"

        If Scomp <> "" Then
            Ccode.Text = Scomp
            LoadFrmComp(Me, Ccode.Text, Cepon.Text)
        End If

    End Sub

    Private Sub MasDelTm_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown


        Dim KeyCode As Short = CShort(eventArgs.KeyCode)
        ' Modifier keys sit in the high bits of KeyData, so dividing by &H10000 leaves 0 only when
        ' no Shift, Ctrl or Alt is held.
        Dim Shift As Short = CShort(eventArgs.KeyData \ &H10000)
        If Shift = 0 Then
            Select Case KeyCode
                Case System.Windows.Forms.Keys.Enter
                    eventArgs.Handled = True
                    Lbmodule.KeyDown(Me, FldCnt, Me.ActiveControl.TabIndex, True)
                    KeyCode = 0
                Case System.Windows.Forms.Keys.Up
                    eventArgs.Handled = True
                    Lbmodule.KeyUp(Me, FldCnt, Me.ActiveControl.TabIndex, True)
                    KeyCode = 0
                Case System.Windows.Forms.Keys.Down
                    eventArgs.Handled = True
                    Lbmodule.KeyDown(Me, FldCnt, Me.ActiveControl.TabIndex, True)
                    KeyCode = 0
                Case System.Windows.Forms.Keys.Escape
                    eventArgs.Handled = True
                    Exodos()
                ' KeyCode is not cleared here, so Keypr keeps F3 for the Activated handler.
                Case System.Windows.Forms.Keys.F3
                    eventArgs.Handled = True
                    If VB.Left(Me.ActiveControl.Name, 5) = "Tmcod" Then
                        TmimaSrch.MdiParent = Main
                        TmimaSrch.Show()
                    End If
                Case System.Windows.Forms.Keys.F10
                    eventArgs.Handled = True
                    DelTmima()
                    KeyCode = 0

            End Select

        End If

        Keypr = KeyCode

    End Sub
    Private Sub DelTmima()
        Dim CmdText As String
        Dim Terma(2) As String

        On Error GoTo ErrPol

        ProBar.Value = 0
        ProBar.Minimum = 0
        ProBar.Maximum = 1
        ' With neither checkbox ticked nothing can be deleted, so the method returns before asking
        ' for confirmation.
        If DelXeir.CheckState = CheckState.Unchecked And DelAuto.CheckState = CheckState.Unchecked Then
            Exit Sub
        End If

        If MsgBox("ΠΡΟΣΟΧΗ !!!" & vbCrLf & "Η εργασία θα διαγράψει την ανάπτυξη των τμημάτων ενός έτους." & vbCrLf & "Βεβαιωθείται οτι έχετε αντίγραφα ασφαλείας των αρχείων σας." & vbCrLf & "Βεβαιωθείται οτι δεν εργάζεται άλλος χρήστης στο πρόγταμμα.", MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2 + MsgBoxStyle.Critical, "Αντιγραφή Ανάπτυξης Τμημάτων") = MsgBoxResult.Yes Then
            Terma(0) = CStr(Tmcod(0).Text)
            Terma(1) = CStr(Tmcod(1).Text)
            Terma(2) = CStr(Tmcod(2).Text)
            FixOria(Terma(0), Terma(1), Terma(2), 4)

            ' Selects the codes between the start and end codes for this Ccode; the Like filter is
            ' added only when the pattern is not the all-asterisk default.
            CmdText = "Select TmCod,TmAuto From Tmima" & " Where Ccode='" & Replace(Trim(Ccode.Text), "'", "''") & "'" & " And TmCod>='" & Replace(Terma(0), "'", "''") & "'" & " And TmCod<='" & Replace(Terma(1), "'", "''") & "'"
            If Terma(2) <> New String("*", 4) Then
                CmdText = CmdText & " And TmCod Like '" & Replace(Trim(Terma(2)), "'", "''") & "'"
            End If
            RstRslt.Open(CmdText, MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)

            If RstRslt.RecordCount > 0 Then
                ProBar.Maximum = RstRslt.RecordCount
                RstRslt.MoveFirst()
                Do Until RstRslt.EOF
                    ' Rows with TmAuto 1 are removed from Kyliom1 by matching the first four
                    ' characters of Kdate to the year text.
                    If RstRslt.Fields(1).Value = 1 And DelAuto.CheckState = CheckState.Checked Then
                        MisCon.Execute("Delete From Kyliom1 Where Ccode='" & Replace(Ccode.Text, "'", "''") & "'" & " And TmCod='" & Replace(RstRslt.Fields(0).Value & "", "'", "''") & "'" & " And Left(Kdate,4)='" & Replace(Etos.Text, "'", "''") & "'", , CommandTypeEnum.adCmdText)
                    End If
                    ' Rows with TmAuto 0 are removed from Kyliom2 by comparing the numeric Kyear
                    ' column with Val of the year text.
                    If RstRslt.Fields(1).Value = 0 And DelXeir.CheckState = CheckState.Checked Then
                        MisCon.Execute("Delete From Kyliom2 Where Ccode='" & Replace(Ccode.Text, "'", "''") & "'" & " And TmCod='" & Replace(RstRslt.Fields(0).Value & "", "'", "''") & "'" & " And Kyear=" & Val(Etos.Text), , CommandTypeEnum.adCmdText)
                    End If
                    RstRslt.MoveNext()
                    ' ProBar.Maximum was set to the record count, so the bar is full after the
                    ' last row.
                    ProBar.Value = ProBar.Value + 1
                Loop
            Else
                ErrMess(18, "", "", 0)
            End If

            ' Closing here means the state check after ExitPol finds the recordset already closed
            ' on success.
            RstRslt.Close()
            ErrMess(56, "", "", 0)
        End If

        GoTo ExitPol
ErrPol:
        MsgBox(CStr(Err.Number) & " " & Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ !!!")
ExitPol:
        ' Reached on both paths: an error jumps to ErrPol, shows its number and description, then
        ' falls through to this cleanup.
        If RstRslt.State <> ObjectStateEnum.adStateClosed Then RstRslt.Close()
        ProBar.Value = 0
        On Error GoTo 0
    End Sub

    Private Sub Tools_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button1.Click, Button2.Click
        ' Determine which ToolStripItem was clicked.
        Dim clickedItem As System.Windows.Forms.ToolStripItem = CType(eventSender, System.Windows.Forms.ToolStripItem)
        ' The item's position in its owner's list chooses the action: 0 deletes and 1 closes the
        ' form.
        Dim ndx As Integer = clickedItem.Owner.Items.IndexOf(clickedItem)

        ' Call common routine to process for clickedItem.
        Select Case ndx
            Case 0 : DelTmima()
            Case 1 : Exodos()
        End Select
    End Sub
End Class
