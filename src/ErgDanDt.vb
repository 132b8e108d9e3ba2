''' <summary>
''' A form that inserts, changes, deletes or copies one ErgDan row, with the mode read from
''' Ergasia(15) on load. Load computes the next Daa for inserts and copies, reads the existing row
''' in every other mode, and fills the text boxes, with amounts kept in the table as whole
''' hundredths. The Leave handlers of the date boxes reset bad years and months to 0 and call
''' FixDosh, which recalculates Ddosh from Dposo over the inclusive month span. Keys move between
''' fields, save on F10 and close on Escape, while KeyPr decides whether activation returns focus to
''' Dposo. SaveBut_Click validates all six fields and runs one SQL statement over MisCon, closing
''' the form only when it succeeds.
''' </summary>
Public Class ErgDanDt
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Shared by both queries in Load; each Open is paired with a Close before the recordset is
    ''' reused.
    ''' </summary>
    Dim AdoRslt As New ADODB.Recordset
    ''' <summary>
    ''' KeyPr holds the key code left by the KeyDown handler, 0 after navigation keys or F10; FldCnt
    ''' is filled by CountCtrls on load and passed to the Lbmodule navigation calls.
    ''' </summary>
    Dim KeyPr, FldCnt As Short
    '## Στο ACTIVATE (κάθε φορά που γίνεται το focus) πάει στο Dposo αν δεν εχει gine KeyDown
    Private Sub ErgDanDt_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
        If KeyPr = 0 Then Dposo.Focus()
    End Sub
    '## Ανακατάταξη της ανίχνευσης για ενεργό control
    Private Sub ForAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim MyObject As Control
        MyObject = CType(sender, Control)
        ' Buttons and controls whose names start with Find are left out, so clicking them does not
        ' re-activate the form; Name is read late-bound from sender.
        If Microsoft.VisualBasic.Left(sender.Name, 4) <> "Find" And Not TypeOf sender Is Button Then Me.Activate()
    End Sub
    '## Για να βρει που είναι ενεργό ένα control
    Private Sub Frm_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Click
        Activate() ' ανανέωση ON GOT
    End Sub
    '## Στο LOAD ότι, πως, και γιατί
    Private Sub ErgDanDt_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        On Error GoTo L0
        Dim List As New List(Of Control)
        Dim Ctrl As Control
        ' Walks the tab order from the form; the first result is added before the loop, which
        ' stops when GetNextControl returns Nothing, so every control reached gets the shared
        ' Click handler.
        Ctrl = GetNextControl(Me, True)
        List.Add(Ctrl)
        Do While Not Ctrl Is Nothing
            Ctrl = GetNextControl(Ctrl, True)
            If Not Ctrl Is Nothing Then List.Add(Ctrl)
        Loop
        For Each Ctrl In List
            AddHandler Ctrl.Click, AddressOf ForAll_Click
        Next
        KeyPr = 0
        Call CountCtrls(Me, FldCnt)
        ' Centres the form within MainClWid by MainClHei.
        Me.Left = (MainClWid - Me.Width) / 2
        Me.Top = (MainClHei - Me.Height) / 2
        Call FixColors(Me)
        Select Case Ergasia(15)
            Case 1 : SaveBut.Text = "Εισαγωγή"
            Case 2 : SaveBut.Text = "Μεταβολή"
            Case 3 : SaveBut.Text = "Διαγραφή"
            Case 4 : SaveBut.Text = "Αντιγραφή"
        End Select
        Me.Text = SaveBut.Text + " Δανείων"
        '## Υπολογισμός επόμενης αύξοντα για INSERT
        If Ergasia(15) = 1 Or Ergasia(15) = 4 Then
            ' Characters 1-10 of Gcode(11) give Ccode and 11-20 give Ecode, trimmed and with
            ' single quotes doubled before they go into the SQL text.
            AdoRslt.Open("Select Max(Daa) From ErgDan Where Ccode='" + Replace(Trim(Mid(Gcode(11), 1, 10)), "'", "''") + "' And Ecode='" + Replace(Trim(Mid(Gcode(11), 11, 10)), "'", "''") + "'", MisCon, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            ' The next number is the largest Daa plus one, e.g. 7 gives 8; no rows or a null
            ' maximum gives 1.
            If AdoRslt.RecordCount > 0 And Not IsDBNull(AdoRslt.Fields(0).Value) Then Daa.Text = AdoRslt.Fields(0).Value + 1 Else Daa.Text = "1"
            AdoRslt.Close()
        End If
        '## Αν δεν είναι INSERT διαβάζει το υπάρχον record
        If Ergasia(15) <> 1 Then
            ' Gcode(15) holds the key of the existing row: Ccode in characters 1-10, Ecode in
            ' 11-20 and Daa in 21-25.
            AdoRslt.Open("Select * From ErgDan Where Ccode='" + Replace(Trim(Mid(Gcode(15), 1, 10)), "'", "''") + "' And Ecode='" + Replace(Trim(Mid(Gcode(15), 11, 10)), "'", "''") + "' And Daa=" & Val(Trim(Mid(Gcode(15), 21, 5))), MisCon, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            If AdoRslt.RecordCount > 0 Then
                ' In copy mode the Daa computed above is kept, so the copied values are saved
                ' under the new number.
                If Ergasia(15) <> 4 Then Daa.Text = AdoRslt.Fields(2).Value
                ' Stored hundredths are divided by 100, e.g. 123456 becomes 1234.56 before
                ' formatting. The Leave call also runs FixDosh, but the stored Ddosh set on the
                ' next line replaces its result.
                Dposo.Text = AdoRslt.Fields(3).Value / 100 : Call Dposo_Leave(Dposo, New System.EventArgs())
                Ddosh.Text = AdoRslt.Fields(4).Value / 100 : Call Ddosh_Leave(Ddosh, New System.EventArgs())
                ' Field 5 goes to DstEt, 7 to DstMon, 6 to DendEt and 8 to DendMon; setting Text
                ' here does not run their Leave handlers.
                DstEt.Text = AdoRslt.Fields(5).Value
                DstMon.Text = AdoRslt.Fields(7).Value
                DendEt.Text = AdoRslt.Fields(6).Value
                DendMon.Text = AdoRslt.Fields(8).Value
            Else
                ' When no row matches, the close is queued with BeginInvoke after the message, so
                ' it runs once Load has returned.
                Call ErrMess(8, "", "", 0)
                Me.BeginInvoke(New MethodInvoker(AddressOf Me.Close))
            End If
            AdoRslt.Close()
        Else'## Αν είναι INSERT μηδενίζει τα υπόλοιπα (default)
            ' With all four date fields at 0, the Dposo_Leave call below reaches FixDosh, which
            ' sets Ddosh to 0,00.
            DstEt.Text = "0"
            DstMon.Text = "0"
            DendEt.Text = "0"
            DendMon.Text = "0"
            Call Dposo_Leave(Dposo, New System.EventArgs())
            Call Ddosh_Leave(Ddosh, New System.EventArgs())
        End If
        On Error GoTo 0
        Exit Sub
L0: 
        MsgBox(Err.Number & " " & Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ !!!")
        ' Resume Next continues at the statement after the one that failed, so the rest of Load
        ' still runs after the message.
        Resume Next
        AdoRslt = Nothing
    End Sub

    Private Sub ExitBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ExitBut.Click
        Me.Close()
    End Sub

    Private Sub ErgDanDt_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Select Case KeyCode
            Case System.Windows.Forms.Keys.Enter, System.Windows.Forms.Keys.Down
                eventArgs.Handled = True
                ' Enter and Down move to the next field by TabIndex and Up to the previous one;
                ' zeroing KeyCode leaves KeyPr at 0.
                Lbmodule.KeyDown(Me, FldCnt, ActiveControl.TabIndex, True)
                KeyCode = 0
            Case System.Windows.Forms.Keys.Up
                eventArgs.Handled = True
                Lbmodule.KeyUp(Me, FldCnt, ActiveControl.TabIndex, True)
                KeyCode = 0
            Case System.Windows.Forms.Keys.Escape
                eventArgs.Handled = True
                ExitBut_Click(ExitBut, New System.EventArgs())
            Case System.Windows.Forms.Keys.F10
                eventArgs.Handled = True
                SaveBut_Click(SaveBut, New System.EventArgs())
                KeyCode = 0
        End Select
        ' Any other key leaves its own code here, which stops Activated from moving focus to
        ' Dposo.
        KeyPr = KeyCode
    End Sub
    '## Στο GOT/LEFT Fokus θέμα μορφής, προφανους κ.α.
    Private Sub Dposo_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Dposo.Enter
        ' Selecting from 0 for MaxLength characters highlights the whole entry so typing replaces
        ' it; the other Enter handlers do the same.
        Dposo.SelectionStart = 0
        Dposo.SelectionLength = Dposo.MaxLength
    End Sub

    Private Sub Dposo_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Dposo.Leave
        ' A change to Dposo feeds the Ddosh recalculation, while Ddosh_Leave only formats, so the
        ' two do not call each other in a loop.
        Call FixNumTxt(Dposo, 2, True)
        Call FixDosh()
    End Sub

    Private Sub Ddosh_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ddosh.Enter
        Ddosh.SelectionStart = 0
        Ddosh.SelectionLength = Ddosh.MaxLength
    End Sub

    Private Sub Ddosh_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ddosh.Leave
        Call FixNumTxt(Ddosh, 2, True)
    End Sub

    Private Sub DstEt_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DstEt.Enter
        DstEt.SelectionStart = 0
        DstEt.SelectionLength = DstEt.MaxLength
    End Sub

    Private Sub DstEt_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DstEt.Leave
        ' Only a four-character year is kept, checked both before and after FixNumTxt; e.g. 99
        ' becomes 0, while 2021 passes the check.
        If Len(Trim(DstEt.Text)) <> 4 Then DstEt.Text = "0"
        Call FixNumTxt(DstEt, 0, False)
        If Len(Trim(DstEt.Text)) <> 4 Then DstEt.Text = "0"
        Call FixDosh()
    End Sub

    Private Sub DendEt_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DendEt.Enter
        DendEt.SelectionStart = 0
        DendEt.SelectionLength = DendEt.MaxLength
    End Sub

    Private Sub DendEt_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DendEt.Leave
        If Len(Trim(DendEt.Text)) <> 4 Then DendEt.Text = "0"
        Call FixNumTxt(DendEt, 0, False)
        If Len(Trim(DendEt.Text)) <> 4 Then DendEt.Text = "0"
        Call FixDosh()
    End Sub

    Private Sub Dstmon_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DstMon.Enter
        DstMon.SelectionStart = 0
        DstMon.SelectionLength = DstMon.MaxLength
    End Sub

    Private Sub Dstmon_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DstMon.Leave
        Call FixNumTxt(DstMon, 0, False)
        ' Months above 12 become 0, which makes FixDosh set Ddosh to 0,00 and makes the save check
        ' reject the form.
        If Val(DstMon.Text) > 12 Then DstMon.Text = "0"
        Call FixDosh()
    End Sub

    Private Sub Dendmon_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DendMon.Enter
        DendMon.SelectionStart = 0
        DendMon.SelectionLength = DendMon.MaxLength
    End Sub

    Private Sub Dendmon_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DendMon.Leave
        Call FixNumTxt(DendMon, 0, False)
        If Val(DendMon.Text) > 12 Then DendMon.Text = "0"
        Call FixDosh()
    End Sub

    Private Sub SaveBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SaveBut.Click
        ' Every field must be nonblank and nonzero by Val; a year or month reset to 0 by its Leave
        ' handler fails here.
        If Trim(DstEt.Text) = "" Or Trim(DstMon.Text) = "" Or Trim(DendEt.Text) = "" Or Trim(DendMon.Text) = "" Or Trim(Dposo.Text) = "" Or Trim(Ddosh.Text) = "" Or Val(DstEt.Text) = 0 Or Val(DstMon.Text) = 0 Or Val(DendEt.Text) = 0 Or Val(DendMon.Text) = 0 Or Val(Dposo.Text) = 0 Or Val(Ddosh.Text) = 0 Then
            Call ErrMess(11, "", "", 0) : Exit Sub
        End If
        ' Stays False unless the error handler runs; Resume Next then returns to the line after
        ' the failed Execute, so the form is not closed.
        Dim DoClose As Boolean = False
        On Error GoTo L0
        Select Case Ergasia(15)
            ' Insert and copy both add a row under Gcode(11) with the computed Daa, amounts
            ' multiplied by 100 and rounded by CLng, e.g. 1234,56 becomes 123456.
            Case 1, 4 : MisCon.Execute("Insert Into ErgDan (Ccode,Ecode,Daa,Dposo,Ddosh,DstEt,DstMon,DendEt,DendMon) Values ('" & Replace(Trim(Mid(Gcode(11), 1, 10)), "'", "''") & "','" & Replace(Trim(Mid(Gcode(11), 11, 10)), "'", "''") & "'," & Val(Daa.Text) & "," & CLng(Dposo.Text * 100) & "," & CLng(Ddosh.Text * 100) & "," & Val(DstEt.Text) & "," & Val(DstMon.Text) & "," & Val(DendEt.Text) & "," & Val(DendMon.Text) & ")")
            ' Update and delete address the original row from Gcode(15), so Daa.Text is not used
            ' and the key never changes.
            Case 2 : MisCon.Execute("Update ErgDan Set Dposo=" & CLng(Dposo.Text * 100) & ",Ddosh=" & CLng(Ddosh.Text * 100) & ",DstEt=" & Val(DstEt.Text) & ",DstMon=" & Val(DstMon.Text) & ",DendEt=" & Val(DendEt.Text) & ",DendMon=" & Val(DendMon.Text) & " Where Ccode='" & Replace(Trim(Mid(Gcode(15), 1, 10)), "'", "''") & "' And Ecode='" & Replace(Trim(Mid(Gcode(15), 11, 10)), "'", "''") & "' And Daa=" & Val(Mid(Gcode(15), 21, 5)))
            Case 3 : MisCon.Execute("Delete From ErgDan Where Ccode='" & Replace(Trim(Mid(Gcode(15), 1, 10)), "'", "''") & "' And Ecode='" & Replace(Trim(Mid(Gcode(15), 11, 10)), "'", "''") & "' And Daa=" & Val(Mid(Gcode(15), 21, 5)))
        End Select
        On Error GoTo 0
        If DoClose = False Then Me.Close()
        Exit Sub
L0:
        ' This error number shows message 7; any other error shows its number and text. Either
        ' way the form stays open.
        If Err.Number = -2147217900 Then
            Call ErrMess(7, "", "", 0)
        Else
            MsgBox(Err.Number & " " & Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ !!!")
        End If
        DoClose = True
        Resume Next
    End Sub

    Private Sub FixDosh()
        ' A zeroed date field leaves no span to compute, so Ddosh is shown as 0,00.
        If DstEt.Text = "0" Or DstMon.Text = "0" Or DendEt.Text = "0" Or DendMon.Text = "0" Then
            Ddosh.Text = "0,00" : Exit Sub
        End If
        ' Months are counted inclusively: 2020/3 to 2021/2 gives 1*12 + 2 - 3 + 1 = 12, so a Dposo
        ' of 1200 gives a Ddosh of 100. A count of 0 leaves Ddosh as it was.
        If (Val(DendEt.Text) - Val(DstEt.Text)) * 12 + Val(DendMon.Text) - Val(DstMon.Text) + 1 <> 0 Then Ddosh.Text = CSng(Dposo.Text) / ((Val(DendEt.Text) - Val(DstEt.Text)) * 12 + Val(DendMon.Text) - Val(DstMon.Text) + 1)
        ' Reformats Ddosh whether or not it was recalculated.
        Call Ddosh_Leave(Ddosh, New System.EventArgs())
    End Sub
End Class
