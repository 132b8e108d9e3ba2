' The form deletes one year's records for a chosen range of companies. Range boxes Ccode 0 and 1
' are checked against Company when left, which fills the matching Cepon name; box 2 is a pattern
' padded with asterisks. F3 on a range box opens LbCompSrch, and when this form is activated again
' the Activated handler copies the picked code from Gcode(0) into that box. F10 or the first
' toolbar button runs DeleteYear, which asks for confirmation, selects the matching companies and
' runs one delete per table for each of them. RstRslt is shared by the code lookup and the
' deletion, and each use closes it before returning.
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility
Imports ADODB

Public Class DelYear
    ''' <summary>
    ''' Shared by Ccode_Leave and DeleteYear, which both open and close it; the closing handler sets
    ''' it to Nothing, and Ccode_Leave checks for that.
    ''' </summary>
    Dim RstRslt As New ADODB.Recordset()
    ''' <summary>
    ''' Keypr holds the last key code KeyDown recorded: 0 after Load, F3 while a search is pending,
    ''' and -1 once the pick is taken. CountCtrls sets FldCnt for Lbmodule navigation, and C holds
    ''' the from, to and pattern values for DeleteYear.
    ''' </summary>
    Dim Keypr As Short, FldCnt As Short, C(2) As String

    ''' <summary>
    ''' Doubles single quotes so a value can sit inside a quoted SQL literal, e.g. O'Neil becomes
    ''' O''Neil; appending "" turns the value into a string first.
    ''' </summary>
    Private Function SqlQuote(ByVal Value As Object) As String
        Return Replace(Value & "", "'", "''")
    End Function

    Private Sub Etos_Enter(eventSender As System.Object, eventArgs As System.EventArgs) Handles Etos.Enter
        Etos.SelectionStart = 0
        Etos.SelectionLength = Etos.MaxLength
    End Sub

    Private Sub Etos_Leave(eventSender As System.Object, eventArgs As System.EventArgs) Handles Etos.Leave
        FixNumTxt(Etos, 0, False)
        ' A year shorter than four characters, such as "24", is replaced by the year of Sdate.
        If Len(Trim(Etos.Text)) < 4 Then
            Etos.Text = Year(Sdate)
        End If
    End Sub

    Private Sub Ccode_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ccode.Enter
        Dim Index As Short = Ccode.GetIndex(eventSender)
        ' Only the pattern box selects its whole text on entry.
        Select Case Index
            Case 2
                Ccode(2).SelectionStart = 0
                Ccode(2).SelectionLength = Ccode(2).MaxLength
        End Select
    End Sub

    Private Sub Ccode_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ccode.Leave
        Dim Index As Short = Ccode.GetIndex(eventSender)
        ' Once the form has closed, RstRslt is Nothing and no lookup is tried.
        If IsNothing(RstRslt) Then Exit Sub
        Select Case Index
            Case 0, 1
                If Trim(Ccode(Index).Text) = "" Then
                    Cepon(Index).Text = ""
                Else
                    ' An unknown code clears both the code and the name, so the range can only
                    ' hold codes that exist in Company.
                    RstRslt.Open("Select Cepon From Company Where Ccode='" & SqlQuote(Trim(Ccode(Index).Text)) & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
                    If RstRslt.RecordCount > 0 Then
                        Cepon(Index).Text = CStr(RstRslt.Fields(0).Value)
                    Else
                        Ccode(Index).Text = ""
                        Cepon(Index).Text = ""
                    End If
                    RstRslt.Close()
                End If
            Case 2
                Ccode(2).Text = Trim(Ccode(2).Text)
                ' Pads the pattern to ten characters with asterisks, e.g. "AB" becomes
                ' "AB********".
                Ccode(2).Text = Ccode(2).Text + New String("*", 10 - Len(Ccode(2).Text))
        End Select
    End Sub

    Private Sub DelYear_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Set here and cleared in Load.
        CompSel = True
        RstRslt = Nothing
    End Sub

    Private Sub Exodos()
        Me.Close()
    End Sub

    Private Sub DeleteYear()
        ' A year of zero or non-numeric text stops the deletion before anything is asked.
        If Val(Etos.Text) = 0 Then Exit Sub
        ' The default button is No, so pressing Enter on the warning cancels.
        If MsgBox("ΠΡΟΣΟΧΗ !!!" & vbNewLine &
                  "Η εργασία θα διαγράψει τις ΚΙΝΗΣΕΙΣ των εταιρειών και του έτους που έχουν επιλεγεί και θα ενημερώσει την ΠΡΟΥΠΗΡΕΣΙΑ εταιρείας των εργαζομένων κάθε εταιρείας." & vbNewLine &
                  "Βεβαιωθείται οτι έχετε αντίγραφα ασφαλείας των αρχείων σας." & vbNewLine &
                  "Βεβαιωθείται οτι δεν εργάζεται άλλος χρήστης στο πρόγραμμα.", vbYesNo + vbCritical + vbDefaultButton2, "Διαγραφή Κινήσεων Ετους") = vbNo Then Exit Sub
        On Error GoTo Errfil
        C(0) = Ccode(0).Text
        C(1) = Ccode(1).Text
        C(2) = Ccode(2).Text
        FixOria(C(0), C(1), C(2), 10)
        Dim SqlStr As String
        SqlStr = "Select Ccode From Company"
        ' If all three values are blank, no WHERE clause is added and every company is selected.
        If Trim(C(0)) <> "" Or Trim(C(1)) <> "" Or Trim(C(2)) <> "" Then
            SqlStr = SqlStr & " Where Ccode>='" & SqlQuote(C(0)) & "' And Ccode<='" & SqlQuote(C(1)) & "'"
            ' This tests the box text rather than C(2); the default ten asterisks add no Like
            ' filter.
            If Ccode(2).Text <> New String("*", 10) Then SqlStr = SqlStr & " And Ccode Like '" & SqlQuote(C(2)) & "'"
        End If
        ' A static cursor gives a usable RecordCount and allows MoveFirst.
        RstRslt.Open(SqlStr, MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
        If RstRslt.RecordCount > 0 Then
            RstRslt.MoveFirst()
            Do
                ' For each company, a separate delete runs for each table, filtered by that
                ' table's year column. CStr(Val(...)) makes the year a plain numeric literal, e.g.
                ' "2024" becomes 2024. The statements run one after another, so an error part way
                ' jumps to Errfil and leaves the earlier deletes in place.
                SqlStr = "Delete From Kins Where Ccode='" & SqlQuote(RstRslt.Fields(0).Value) & "' And Ketos=" & CStr(Val(Etos.Text))
                MisCon.Execute(SqlStr)
                SqlStr = "Delete From KinsApd Where Ccode='" & SqlQuote(RstRslt.Fields(0).Value) & "' And Aetos=" & CStr(Val(Etos.Text))
                MisCon.Execute(SqlStr)
                SqlStr = "Delete From KinsIst Where Ccode='" & SqlQuote(RstRslt.Fields(0).Value) & "' And Ietos=" & CStr(Val(Etos.Text))
                MisCon.Execute(SqlStr)
                SqlStr = "Delete From KinsAna Where Ccode='" & SqlQuote(RstRslt.Fields(0).Value) & "' And Aetos=" & CStr(Val(Etos.Text))
                MisCon.Execute(SqlStr)
                SqlStr = "Delete From KinsYper Where Ccode='" & SqlQuote(RstRslt.Fields(0).Value) & "' And Yetos=" & CStr(Val(Etos.Text))
                MisCon.Execute(SqlStr)
                SqlStr = "Delete From KinsHmer Where Ccode='" & SqlQuote(RstRslt.Fields(0).Value) & "' And Xetos=" & CStr(Val(Etos.Text))
                MisCon.Execute(SqlStr)
                SqlStr = "Delete From Oik Where Ccode='" & SqlQuote(RstRslt.Fields(0).Value) & "' And Oetos=" & CStr(Val(Etos.Text))
                MisCon.Execute(SqlStr)
                SqlStr = "Delete From OikApd Where Ccode='" & SqlQuote(RstRslt.Fields(0).Value) & "' And Aetos=" & CStr(Val(Etos.Text))
                MisCon.Execute(SqlStr)
                ' This table has no year column; the year is matched on the first four characters
                ' of Kdate.
                SqlStr = "Delete From Kyliom1 Where Ccode='" & SqlQuote(RstRslt.Fields(0).Value) & "' And Left(Kdate,4)=" & CStr(Val(Etos.Text))
                MisCon.Execute(SqlStr)
                SqlStr = "Delete From Kyliom2 Where Ccode='" & SqlQuote(RstRslt.Fields(0).Value) & "' And Kyear=" & CStr(Val(Etos.Text))
                MisCon.Execute(SqlStr)
                SqlStr = "Delete From Quanetia Where Ccode='" & SqlQuote(RstRslt.Fields(0).Value) & "' And Dyear=" & CStr(Val(Etos.Text))
                MisCon.Execute(SqlStr)
                ' Hetos is compared as quoted text, unlike the numeric year columns.
                SqlStr = "Delete From Hmerol Where Hetos='" & CStr(Val(Etos.Text)) & "' And Ccode='" & SqlQuote(RstRslt.Fields(0).Value) & "'"
                MisCon.Execute(SqlStr)
                SqlStr = "Delete From ErgPlhr Where Petos=" & CStr(Val(Etos.Text)) & " And Ccode='" & SqlQuote(RstRslt.Fields(0).Value) & "'"
                MisCon.Execute(SqlStr)
                SqlStr = "Delete From ErgRstAd Where Eetos=" & CStr(Val(Etos.Text)) & " And Ccode='" & SqlQuote(RstRslt.Fields(0).Value) & "'"
                MisCon.Execute(SqlStr)
                RstRslt.MoveNext()
            Loop Until RstRslt.EOF
            ' Reports success once every selected company has been processed; an empty selection
            ' reports not found instead.
            ErrMess(ErrOk)
        Else
            ErrMess(ErrNotFound)
        End If
        RstRslt.Close()
        Exit Sub
Errfil:
        ' The error may arise before Open or after Close, so the recordset is closed only when it
        ' is open.
        If RstRslt.State = ADODB.ObjectStateEnum.adStateOpen Then RstRslt.Close()
        MsgBox(Err.Description, vbCritical, "ΠΡΟΣΟΧΗ")
    End Sub

    Private Sub Find_Click(eventSender As Object, eventArgs As System.EventArgs) Handles Find.Click
        ' The box index comes from the fifth character of the button name, e.g. "Find1" gives 1.
        Dim Index As Short = Mid(eventSender.name, 5, 1)
        Ccode(Index).Focus()
        ' Simulates F3 with the matching box focused, which opens the search and leaves Keypr at
        ' F3 for Activated.
        DelYear_KeyDown(Me, New System.Windows.Forms.KeyEventArgs(System.Windows.Forms.Keys.F3))
    End Sub

    Private Sub DelYear_Activated(eventSender As Object, eventArgs As System.EventArgs) Handles Me.Activated
        If Me.WindowState = FormWindowState.Minimized Then Exit Sub
        ' When the form is reactivated after the F3 search, the code in Gcode(0)
        ' is copied into the active range box and validated, and focus moves on.
        If Keypr = System.Windows.Forms.Keys.F3 AndAlso VB.Left(Me.ActiveControl.Name, 5) = "Ccode" Then
            If Trim(Gcode(0)) <> "" Then
                Ccode(Ccode.GetIndex(Me.ActiveControl)).Text = Trim(Gcode(0))
                Ccode_Leave(Ccode(Ccode.GetIndex(Me.ActiveControl)), New System.EventArgs())
            End If
            ' After a pick, focus moves from box 0 to box 1, and from box 1 to the pattern box.
            If Ccode.GetIndex(Me.ActiveControl) = 0 Then
                Ccode(1).Focus()
            Else
                Ccode(2).Focus()
            End If
            Keypr = -1 ' The pick is taken once, not again at a later activation.
        End If
        ' Only the first activation after Load, while Keypr is still 0, puts focus on the first
        ' range box.
        If Keypr = 0 Then Ccode(0).Focus()
    End Sub

    Private Sub ForAll_Click(sender As Object, e As EventArgs)
        ' Clicks on controls not named Find and not of the Button type activate the form.
        If VB.Left(sender.Name, 4) <> "Find" And Not (TypeOf sender Is System.Windows.Forms.Button) Then Me.Activate()
    End Sub

    Private Sub Frm_Click(sender As Object, e As EventArgs) Handles Me.Click
        Me.Activate()
    End Sub

    Private Sub DelYear_Load(eventSender As Object, eventArgs As System.EventArgs) Handles Me.Load
        ' Walks the tab order with GetNextControl to collect the form's controls, including nested
        ' ones, so each gets the ForAll_Click handler.
        Dim allControls As New List(Of Control)
        Dim control As System.Windows.Forms.Control = Me.GetNextControl(Me, True)
        allControls.Add(control)
        While Not control Is Nothing
            control = Me.GetNextControl(control, True)
            If Not control Is Nothing Then
                allControls.Add(control)
            End If
        End While
        For Each ctrl In allControls
            AddHandler ctrl.Click, AddressOf ForAll_Click
        Next

        Me.Top = VB6.TwipsToPixelsY(150)
        Me.Left = VB6.TwipsToPixelsX(160)
        Keypr = 0
        CompSel = False
        FixColors(Me)
        CountCtrls(Me, FldCnt)
        Etos.Text = Year(Sdate)
        ' A pattern made only of asterisks means no Like filter in DeleteYear.
        Ccode(2).Text = New String("*", Ccode(2).MaxLength)
        ' A preset company fills both range boxes, and each is run through Ccode_Leave to validate
        ' it and show its name.
        If Scomp <> "" Then
            Ccode(0).Text = Scomp
            Ccode_Leave(Ccode(0), New System.EventArgs())
            Ccode(1).Text = Scomp
            Ccode_Leave(Ccode(1), New System.EventArgs())
        End If
    End Sub

    Private Sub DelYear_KeyDown(eventSender As Object, eventArgs As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        ' Dividing KeyData by &H10000 leaves the modifier bits, so Ctrl+F10 gives 2 and any key
        ' pressed with Shift, Ctrl or Alt is ignored.
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        If Shift = 0 Then
            Select Case KeyCode
                Case System.Windows.Forms.Keys.Enter
                    eventArgs.Handled = True
                    Lbmodule.KeyDown(Me, FldCnt, Me.ActiveControl.TabIndex, True)
                    ' Navigation and F10 reset KeyCode to 0 before it is stored in Keypr; F3 keeps
                    ' its code so Activated can react after the search.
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
                    Call Exodos()
                Case System.Windows.Forms.Keys.F3
                    eventArgs.Handled = True
                    If VB.Left(Me.ActiveControl.Name, 5) = "Ccode" Then
                        ' Search applies only to the two range boxes, not to the pattern box.
                        If Ccode.GetIndex(Me.ActiveControl) <= 1 Then
                            LbCompSrch.MdiParent = Main
                            LbCompSrch.Show()
                        End If
                    End If
                Case System.Windows.Forms.Keys.F10
                    eventArgs.Handled = True
                    DeleteYear()
                    KeyCode = 0
            End Select
        End If
        Keypr = KeyCode
    End Sub

    Private Sub Tools_ButtonClick(eventSender As Object, eventArgs As System.EventArgs) Handles Button1.Click, Button2.Click
        Dim Button As ToolStripItem = eventSender
        ' The toolbar item's position decides the action: the first deletes, the second exits.
        Select Case Button.Owner.Items.IndexOf(Button)
            Case 0
                DeleteYear()
            Case 1
                Exodos()
        End Select
    End Sub
End Class
