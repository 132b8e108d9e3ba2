' A Windows form that inserts, edits, deletes or copies one record of the Symb table, chosen by
' the mode in Ergasia(8) and, for all modes but insert, by the key packed into Gcode(8). Load
' reads the record into the form fields and into two 30-row arrays: Types holds one type code per
' row and Epids holds three 13-character text pieces per row. Transfer moves data between these
' arrays and the visible rows, starting at row LinNo, which follows the scroll bar. SaveBut_Click
' rebuilds the packed column strings from the arrays and runs the SQL for the mode.
Imports ADODB

Public Class SymbDt
    ''' <summary>
    ''' Read-only keyset recordset, used only while Load reads the record; ExitBut_Click drops the
    ''' reference.
    ''' </summary>
    Private AdoRslt As New ADODB.Recordset
    ''' <summary>
    ''' Key code left by the last KeyDown; Enter, F10 and arrows that navigate set it to 0, and
    ''' Activated only moves focus while it is 0.
    ''' </summary>
    Private KeyPr As Short
    Private FldCnt As Short
    ''' <summary>
    ''' When False, Up and Down are left to the control, such as an open Stype drop-down; Enter sets
    ''' it back to True.
    ''' </summary>
    Private KeysEnable As Boolean
    ''' <summary>
    ''' One code per row, 0 to 7, stored in the Stype column as one character each; -1 marks a blank
    ''' row and is written back as a space.
    ''' </summary>
    Private Types As Short() = New Short(29) {}
    ''' <summary>
    ''' Row text in three columns; each is held in 13 characters of the matching Sepid01 to Sepid30
    ''' column.
    ''' </summary>
    Private Epids As String(,) = New String(29, 2) {}
    ''' <summary>
    ''' Index of the first array row shown in the visible rows, taken from Vscr.
    ''' </summary>
    Private LinNo As Short
    Private I As Short

    Private Sub HlpImg_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles HlpImg.Click
        LoadHelp()
    End Sub
    ''' <summary>
    ''' Focus goes to Sper when the key fields are disabled (edit and delete modes), otherwise to
    ''' Scode.
    ''' </summary>
    Private Sub SymbDt_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
        If Me.WindowState = System.Windows.Forms.FormWindowState.Minimized Then Exit Sub
        If KeyPr = 0 Then
            If Scode.Enabled = False Then Sper.Focus() Else Scode.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Attached to every control by Load; a click on anything that is not a button and not named
    ''' Find... brings this form to the front.
    ''' </summary>
    Private Sub ForAll_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim HasCtrl As Control
        HasCtrl = CType(sender, Control)
        If Strings.Left(sender.Name, 4) <> "Find" Then
            If Not TypeOf sender Is Button Then Me.Activate()
        End If

    End Sub
    Private Sub Frm_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Click
        Me.Activate()
    End Sub
    Private Sub SymbDt_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        ' Any error is shown and execution resumes at the next statement, so a failure does not
        ' stop the rest of the load.
        On Error GoTo DtlErr
        Dim Sx As Short, SI As String
        Dim ctls As New List(Of Control)()
        ' Walks all controls in tab order so each gets the shared click handler.
        Dim ctl As Control = GetNextControl(Me, True)
        ctls.Add(ctl)
        While ctl IsNot Nothing
            ctl = GetNextControl(ctl, True)
            If ctl IsNot Nothing Then ctls.Add(ctl)
        End While
        For Each HasCtrl As Control In ctls
            AddHandler HasCtrl.Click, AddressOf ForAll_Click
        Next
        ' Clear the state and the 30 rows before any record is read, so rows the record does not
        ' fill stay blank.
        KeyPr = 0 : KeysEnable = True
        LinNo = 0
        For Sx = 0 To 29
            Types(Sx) = -1 : Epids(Sx, 0) = "" : Epids(Sx, 1) = "" : Epids(Sx, 2) = ""
        Next Sx
        CountCtrls(Me, FldCnt)
        Me.Left = (MainClWid - Me.Width) / 2
        Me.Top = (MainClHei - Me.Height) / 2
        FixColors(Me)
        ' Mode 1 inserts, 2 edits, 3 deletes and 4 copies; insert also fills the first row's first
        ' two columns with fixed headings.
        Select Case Ergasia(8)
            Case 1
                SaveBut.Text = "Εισαγωγή"
                Epids(0, 0) = "ΕΤΗ"
                Epids(0, 1) = "ΠΡΟΥΠ/ΣΙΑΣ"
            Case 2
                SaveBut.Text = "Μεταβολή"
            Case 3
                SaveBut.Text = "Διαγραφή"
            Case 4
                SaveBut.Text = "Αντιγραφή"
        End Select
        Me.Text = SaveBut.Text & " Συμβάσεων"
        If Ergasia(8) <> 1 Then
            ' Gcode(8) packs the key: characters 1-4 are Scode, 5-6 Spin, 7-10 Setos and 11-12
            ' Smon.
            AdoRslt.Open("Select * From Symb Where Scode='" & SqlStr(Mid(Gcode(8), 1, 4)) & "' And Spin='" & SqlStr(Mid(Gcode(8), 5, 2)) & "' And Setos=" & Val(Mid(Gcode(8), 7, 4)) & " And Smon=" & Val(Mid(Gcode(8), 11, 2)), MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
            If AdoRslt.RecordCount > 0 Then
                ' In copy mode the key fields stay empty so a new key is typed while the rest of
                ' the record is copied.
                If Ergasia(8) <> 4 Then
                    Scode.Text = Trim(AdoRslt.Fields(0).Value)
                    Spin.Text = Trim(AdoRslt.Fields(1).Value)
                    Setos.Text = AdoRslt.Fields(2).Value
                    Smon.Text = AdoRslt.Fields(3).Value
                End If
                Sper.Text = Trim(AdoRslt.Fields(4).Value)
                SI = AdoRslt.Fields(5).Value
                ' When field 6 (Swelberex) is 1, a leading space shifts every code down one row,
                ' so row 0 gets no type; this form always saves Swelberex as 0.
                If AdoRslt.Fields(6).Value = 1 Then SI = " " & SI
                For Sx = 0 To 29
                    ' A position past the end of the string gives an empty string, which matches
                    ' no case and leaves that row at -1.
                    Select Case Mid(SI, Sx + 1, 1)
                        Case " " : Types(Sx) = -1
                        Case "Δ" : Types(Sx) = 0
                        Case "Α" : Types(Sx) = 1
                        Case "Σ" : Types(Sx) = 2
                        Case "Π" : Types(Sx) = 3
                        Case "Ξ" : Types(Sx) = 4
                        Case "Υ" : Types(Sx) = 5
                        Case "Μ" : Types(Sx) = 6
                        Case "Ω" : Types(Sx) = 7
                    End Select
                Next Sx
                ' Fields 7 to 36 are Sepid01 to Sepid30; characters 1-13, 14-26 and 27-39 give the
                ' three columns.
                For Sx = 7 To 36
                    Epids(Sx - 7, 0) = Trim(Mid(AdoRslt.Fields(Sx).Value, 1, 13))
                    Epids(Sx - 7, 1) = Trim(Mid(AdoRslt.Fields(Sx).Value, 14, 13))
                    Epids(Sx - 7, 2) = Trim(Mid(AdoRslt.Fields(Sx).Value, 27, 13))
                Next Sx
            Else
                ErrMess(8, "", "", 0)
                ' BeginInvoke delays the close until Load has returned.
                Me.BeginInvoke(New MethodInvoker(AddressOf Close))
            End If
            AdoRslt.Close()
        End If
        Transfer(False)
        ' The key can be typed only when inserting or copying; edit and delete keep the key read
        ' from Gcode(8).
        Scode.Enabled = (Ergasia(8) = 1 Or Ergasia(8) = 4)
        Spin.Enabled = Scode.Enabled : Setos.Enabled = Scode.Enabled
        Smon.Enabled = Scode.Enabled
        On Error GoTo 0
        Exit Sub
DtlErr: MsgBox(Err.Number & " " & Err.Description, vbCritical, "ΠΡΟΣΟΧΗ !!!") : Resume Next
    End Sub
    Private Sub ExitBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ExitBut.Click
        AdoRslt = Nothing
        Me.Close()
    End Sub
    Private Sub SymbDt_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Select Case KeyCode
            Case System.Windows.Forms.Keys.Enter
                eventArgs.Handled = True
                ' Enter moves to the next field using the control count and the active tab index,
                ' and lets arrow keys navigate again.
                Lbmodule.KeyDown(Me, FldCnt, ActiveControl.TabIndex, True)
                KeyCode = 0 : KeysEnable = True
            Case System.Windows.Forms.Keys.Up
                If KeysEnable Then eventArgs.Handled = True : Lbmodule.KeyUp(Me, FldCnt, ActiveControl.TabIndex, True) : KeyCode = 0
            Case System.Windows.Forms.Keys.Down
                If KeysEnable Then eventArgs.Handled = True : Lbmodule.KeyDown(Me, FldCnt, ActiveControl.TabIndex, True) : KeyCode = 0
            Case System.Windows.Forms.Keys.PageUp
                eventArgs.Handled = True
                ' Moves up 15 rows, stopping at 0.
                If Vscr.Value - 15 >= 0 Then Vscr.Value = Vscr.Value - 15 Else Vscr.Value = 0
            Case System.Windows.Forms.Keys.PageDown
                eventArgs.Handled = True
                ' The bar goes to 15, which is Maximum - LargeChange + 1, the last position the bar
                ' itself reaches.
                Vscr.Value = 15
            Case System.Windows.Forms.Keys.Escape
                eventArgs.Handled = True
                ' Escape, F1 and F10 run the same code as their buttons.
                ExitBut_Click(ExitBut, New System.EventArgs())
            Case System.Windows.Forms.Keys.F1
                eventArgs.Handled = True
                LoadHelp()
            Case System.Windows.Forms.Keys.F10
                eventArgs.Handled = True
                SaveBut_Click(SaveBut, New System.EventArgs()) : KeyCode = 0
        End Select
        KeyPr = KeyCode
    End Sub
    Private Sub SaveBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SaveBut.Click
        Dim Sx As Byte, SI As String, Mm As String, NoErr As Boolean = False
        On Error GoTo DbErr
        ' All key fields and Sper must be filled, year and month nonzero, and Scode at least 1000.
        If Trim(Scode.Text) = "" Or Trim(Spin.Text) = "" Or Trim(Setos.Text) = "" _
        Or Trim(Smon.Text) = "" Or Trim(Sper.Text) = "" Or CShort(Setos.Text) = 0 _
        Or CShort(Smon.Text) = 0 Or CShort(Scode.Text) < 1000 Then
            ErrMess(11, "", "", 0)
            Exit Sub
        End If
        ' Saves what is in the visible rows into the arrays before the strings are built.
        Transfer(True)
        SI = "" : Mm = ""
        For Sx = 0 To 29
            ' Pads each piece to 13 characters, e.g. a 3-character text gets 10 spaces, so the
            ' three pieces join into 39 characters at fixed offsets.
            Epids(Sx, 0) = Trim(Epids(Sx, 0)) & Space(13 - Len(Trim(Epids(Sx, 0))))
            Epids(Sx, 1) = Trim(Epids(Sx, 1)) & Space(13 - Len(Trim(Epids(Sx, 1))))
            Epids(Sx, 2) = Trim(Epids(Sx, 2)) & Space(13 - Len(Trim(Epids(Sx, 2))))
        Next Sx
        For Sx = 0 To 29
            ' Insert builds v1','v2',...,'v30',' and the statement keeps all but the last 3
            ' characters between its own quotes; update builds Sepid01='v1',... and keeps all but
            ' the trailing "',". Sx = 0 gives Sepid01, Sx = 9 gives Sepid10.
            If Ergasia(8) = 1 Or Ergasia(8) = 4 Then SI = SI & SqlStr(Epids(Sx, 0) & Epids(Sx, 1) & Epids(Sx, 2)) & "','" _
            Else SI = SI & "Sepid" & IIf(Sx + 1 <= 9, "0" & Sx + 1, Sx + 1) & "='" & SqlStr(Epids(Sx, 0) & Epids(Sx, 1) & Epids(Sx, 2)) & "',"
        Next Sx
        ' Reverse of the mapping in Load; -1 or any other value becomes a space, so Mm is always
        ' 30 characters.
        For Sx = 0 To 29
            Select Case Types(Sx)
                Case 0 : Mm = Mm & "Δ"
                Case 1 : Mm = Mm & "Α"
                Case 2 : Mm = Mm & "Σ"
                Case 3 : Mm = Mm & "Π"
                Case 4 : Mm = Mm & "Ξ"
                Case 5 : Mm = Mm & "Υ"
                Case 6 : Mm = Mm & "Μ"
                Case 7 : Mm = Mm & "Ω"
                Case Else : Mm = Mm & " "
            End Select
        Next Sx
        Select Case Ergasia(8)
            Case 1, 4
                ' New records get Swelberex and Sver set to 0.
                MisCon.Execute("Insert Into Symb (Scode,Spin,Setos,Smon,Sper,Stype,Swelberex,Sepid01,Sepid02,Sepid03,Sepid04,Sepid05,Sepid06,Sepid07,Sepid08,Sepid09,Sepid10,Sepid11,Sepid12,Sepid13,Sepid14,Sepid15,Sepid16,Sepid17,Sepid18,Sepid19,Sepid20,Sepid21,Sepid22,Sepid23,Sepid24,Sepid25,Sepid26,Sepid27,Sepid28,Sepid29,Sepid30,Sver) Values ('" & SqlStr(Scode.Text) & "','" & SqlStr(Spin.Text) & "'," & CShort(Setos.Text) & "," & CByte(Smon.Text) & ",'" & SqlStr(Sper.Text) & "','" & Mm & "',0,'" & Strings.Left(SI, Len(SI) - 3) & "',0)", , ADODB.CommandTypeEnum.adCmdText)
            Case 2
                ' The key is not changed here; the record is found by the key loaded from
                ' Gcode(8).
                MisCon.Execute("Update Symb Set Sper='" & SqlStr(Sper.Text) & "',Stype='" & Mm & "'," & Strings.Left(SI, Len(SI) - 2) & "' Where Scode='" & SqlStr(Mid(Gcode(8), 1, 4)) & "' And Spin='" & SqlStr(Mid(Gcode(8), 5, 2)) & "' And Setos=" & Val(Mid(Gcode(8), 7, 4)) & " And Smon=" & Val(Mid(Gcode(8), 11, 2)), , ADODB.CommandTypeEnum.adCmdText)
            Case 3
                MisCon.Execute("Delete From Symb Where Scode='" & SqlStr(Mid(Gcode(8), 1, 4)) & "' And Spin='" & SqlStr(Mid(Gcode(8), 5, 2)) & "' And Setos=" & Val(Mid(Gcode(8), 7, 4)) & " And Smon=" & Val(Mid(Gcode(8), 11, 2)), , ADODB.CommandTypeEnum.adCmdText)
                ' Deleting a record also deletes the SymbRst rows that share its four key values.
                MisCon.Execute("Delete From SymbRst Where Scode='" & SqlStr(Mid(Gcode(8), 1, 4)) & "' And Spin='" & SqlStr(Mid(Gcode(8), 5, 2)) & "' And Setos=" & Val(Mid(Gcode(8), 7, 4)) & " And Smon=" & Val(Mid(Gcode(8), 11, 2)), , ADODB.CommandTypeEnum.adCmdText)
        End Select
        On Error GoTo 0
        ' The form stays open only after the error code checked below, so the key can be changed
        ' and the save tried again.
        If Not NoErr Then Me.Close()
        Exit Sub
DbErr:
        ' This error code shows message 7 and keeps the form open; other errors are shown and
        ' execution resumes, after which the form closes.
        If Err.Number = -2147217900 Then
            ErrMess(7, "", "", 0) : NoErr = True
        Else
            MsgBox(Err.Number & " " & ErrorToString(), MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "ΠΡΟΣΟΧΗ !!!")
        End If
        Resume Next
    End Sub
    Private Sub Scode_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Scode.Leave
        ' Left-pads with zeros to 4 characters, e.g. "12" becomes "0012".
        If Len(Scode.Text) <> 4 Then Scode.Text = New String("0", 4 - Len(Scode.Text)) & Scode.Text
    End Sub
    Private Sub Setos_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Setos.Enter
        Setos.SelectionStart = 0 : Setos.SelectionLength = Setos.MaxLength
    End Sub
    Private Sub Setos_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Setos.Leave
        ' The year must be exactly 4 characters, both before and after FixNumTxt, otherwise it is
        ' set to "0", which the save check rejects.
        If Len(Setos.Text) <> 4 Then Setos.Text = "0"
        FixNumTxt(Setos, 0, False)
        If Len(Setos.Text) <> 4 Then Setos.Text = "0"
    End Sub
    Private Sub Smon_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Smon.Enter
        Smon.SelectionStart = 0 : Smon.SelectionLength = Smon.MaxLength
    End Sub
    Private Sub Smon_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Smon.Leave
        ' A month above 12 is cleared before formatting, so the save check then rejects it.
        If Val(Smon.Text) > 12 Then Smon.Text = ""
        FixNumTxt(Smon, 0, False)
    End Sub
    Private Sub Spin_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Spin.Leave
        ' Adds a single leading zero when the length is not 2, e.g. "5" becomes "05".
        If Len(Spin.Text) <> 2 Then Spin.Text = "0" & Spin.Text
    End Sub
    Private Sub Vscr_ValueChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Vscr.ValueChanged
        ' Transfer(True) runs while LinNo still holds the old row and Transfer(False) after it
        ' holds the new one, so edits in the visible rows are kept when scrolling.
        Transfer(True) : LinNo = Vscr.Value : Transfer(False)
    End Sub
    Private Sub Stype_DropDown(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Stype.DropDown
        ' While the list is open, Up and Down must move within it rather than between fields.
        KeysEnable = False
    End Sub
    Private Sub LoadHelp()
        ' The help windows read these shared names; MasterCode chooses the editor over the viewer,
        ' and both open inside Main.
        HlpFlName = "SymbDt"
        HlpScrName = "Διαχείριση Συμβάσεων"
        If MasterCode Then
            HelpEdit.MdiParent = Main
            HelpEdit.Show()
        Else
            HelpShow.MdiParent = Main
            HelpShow.Show()
        End If
    End Sub

    Private Sub Vscr_Scroll(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.ScrollEventArgs) Handles Vscr.Scroll
        Dim eventType As System.Windows.Forms.ScrollEventType = eventArgs.Type
        Select Case eventType
            Case System.Windows.Forms.ScrollEventType.EndScroll
                ' At the end of a drag the rows are synced again through the same path as a value
                ' change.
                Vscr_ValueChanged(eventSender, eventArgs)
        End Select
    End Sub

    Private Function SqlStr(ByVal Txt As String) As String
        ' Doubles each single quote, e.g. it's becomes it''s, so the text can sit inside a quoted
        ' SQL literal.
        Return Replace(Txt, "'", "''")
    End Function

End Class
