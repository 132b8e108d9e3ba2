' Lets the user pick a company code range, an optional ten-character code pattern, a year and a
' month range, then sets one flag bit, chosen by the global OristikSel, on the matching Kins rows,
' and in mode 2 also on the matching Oik rows. Load fills the default period from Sdate and the
' mode, and the Leave handlers normalise each field. OristData then counts the affected rows, asks
' for confirmation and runs the updates. The F3 search is a round trip: KeyDown opens LbCompSrch
' and records F3 in Keypr, and Activated later reads the chosen code from Gcode(0).
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility
Partial Public Class Oristik
	Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' RstRslt is reused for every query, and each Open is followed by a Close before the next
    ''' Open, since an ADO recordset can't be reopened while it is open.
    ''' </summary>
    Private RstRslt As New ADODB.Recordset
    ''' <summary>
    ''' Keypr holds the last key code from KeyDown: 0 after load and after handled navigation keys,
    ''' F3 while a search is pending, and -1 once a search result has been taken; Activated branches
    ''' on it.
    ''' </summary>
    Dim Keypr As Short
    Dim FldCnt As Short


    ''' <summary>
    ''' Only the pattern box selects its whole content on entry, so typing replaces the asterisk
    ''' padding.
    ''' </summary>
    Private Sub Ccode_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ccode.Enter
        Dim Index As Short = Ccode.GetIndex(eventSender)

        Select Case Index
            Case 2
                Ccode.Item(2).SelectionStart = 0
                Ccode.Item(2).SelectionLength = Ccode.Item(2).MaxLength
        End Select
    End Sub

    ''' <summary>
    ''' Boxes 0 and 1 hold the lower and upper company code, and box 2 holds the code pattern.
    ''' </summary>
    Private Sub Ccode_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ccode.Leave
        Dim Index As Short = Ccode.GetIndex(eventSender)

        Select Case Index
            Case 0, 1
                If VB.Trim(Ccode.Item(Index).Text) = "" Then
                    Cepon.Item(Index).Text = ""
                    Exit Sub
                End If
                ' Looks the code up in Company and shows its Cepon beside it; single quotes are
                ' doubled so a code containing an apostrophe still forms a valid string literal.
                RstRslt.Open("Select Cepon From Company Where Ccode='" & Replace(VB.Trim(Ccode.Item(Index).Text), "'", "''") & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)

                If RstRslt.RecordCount > 0 Then
                    Cepon.Item(Index).Text = RstRslt.Fields(0).Value
                Else
                    ' With no matching row both boxes are cleared, so only codes found in Company
                    ' remain.
                    Ccode.Item(Index).Text = ""
                    Cepon.Item(Index).Text = ""
                End If
                RstRslt.Close()
            Case 2
                Ccode.Item(2).Text = VB.Trim(Ccode.Item(2).Text)
                ' Pads the trimmed pattern with asterisks to ten characters, so "AB" becomes
                ' "AB********"; OristData compares against ten asterisks to tell whether a pattern
                ' was entered.
                Ccode.Item(2).Text = Ccode.Item(2).Text & New String("*"c, 10 - VB.Len(Ccode.Item(2).Text))
        End Select
    End Sub

    Private Sub Oristik_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' CompSel is False while this form is open (set in Load) and True again once it closes.
        CompSel = True
        RstRslt = Nothing
    End Sub

    Private Sub Exodos()
        Me.Close()
    End Sub

    Private Sub Find_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Find.Click
        Dim Index As Short = Find.GetIndex(eventSender)

        Ccode.Item(Index).Focus()
        ' Simulates F3 so the button opens the same company search as the key; focus must be set
        ' first because the F3 handler checks the active control.
        Oristik_KeyDown(Me, New System.Windows.Forms.KeyEventArgs(System.Windows.Forms.Keys.F3))
    End Sub

    Private Sub Oristik_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
        If Me.WindowState = FormWindowState.Minimized Then Exit Sub

        ' Runs when the form regains focus after the F3 search: the picked code arrives in
        ' Gcode(0) and is put in the box that was active, and the Leave handler is called to fill
        ' in Cepon, since focus never left the box normally.
        If Keypr = System.Windows.Forms.Keys.F3 AndAlso Microsoft.VisualBasic.Left(Me.ActiveControl.Name, 5) = "Ccode" Then
            Dim Index As Short = Ccode.GetIndex(Me.ActiveControl)
            If Trim(Gcode(0)) <> "" Then
                Ccode.Item(Index).Text = Trim(Gcode(0))
                Ccode_Leave(Ccode.Item(Index), New System.EventArgs())
            End If
            ' Focus moves on, from the lower code to the upper one, or from the upper code to the
            ' pattern.
            If Index = 0 Then
                Ccode.Item(1).Focus()
            Else
                Ccode.Item(2).Focus()
            End If
            Keypr = -1 ' The pick is taken once, not again at a later activation.
        End If
        ' After load or a handled Enter, arrow or F10 key, Keypr is 0, so activation puts focus on
        ' the lower code box.
        If Keypr = 0 Then Ccode.Item(0).Focus()
    End Sub
    Private Sub ForAll_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' ------------------------------------------------------------------------
        ' Workaround to Activate in all controls when we use the mode: TAB Key.
        ' ------------------------------------------------------------------------
        ' Find pictures are skipped because Find_Click already moves focus and opens the search.
        If Microsoft.VisualBasic.Left(sender.Name, 4) <> "Find" And (Not (TypeOf sender Is System.Windows.Forms.Button)) Then
            ' Activate leads to Oristik_Activated, which applies the Keypr rules there.
            Activate()
        End If
    End Sub

    Private Sub Frm_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Click
        Me.Activate()
    End Sub


    Private Sub Oristik_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Load
        ' -------------------------------------------------------------------------------------------------------
        ' Workaround to Activate in all controls when we use the mode: TAB Key
        ' --------------------------------------------------------------------------------------------------------
        Dim ctrl_list As New List(Of Control)

        ' Walks the whole tab order starting from the form itself, so every control the walk
        ' reaches, nested ones included, gets the ForAll_Click handler.
        Dim ctrls As Control = Me.GetNextControl(CType(Me, Control), True)
        ctrl_list.Add(ctrls)

        Dim ctrl As Control = ctrls
        While Not ctrl Is Nothing
            ctrl = Me.GetNextControl(ctrl, True)
            If Not ctrl Is Nothing Then
                ctrl_list.Add(ctrl)
            End If
        End While

        For Each ctrl In ctrl_list
            AddHandler ctrl.Click, AddressOf ForAll_Click
        Next
        ' Position is given in twips and converted to pixels for the current screen.
        Me.Top = VB6.TwipsToPixelsY(150)

        Me.Left = VB6.TwipsToPixelsX(160)

        Keypr = 0

        CompSel = False
        FixColors(Me)
        ' FldCnt is passed to CountCtrls here and later to the Lbmodule navigation calls in
        ' KeyDown.
        CountCtrls(Me, FldCnt)

        Etos.Text = VB.Year(Sdate)
        Select Case OristikSel
            Case 0
                Me.Text = Me.Text & " Προσωρινής Δήλωσης"
                ' Mode 0 uses two-month periods, and the start month is the odd month of Sdate's
                ' pair: month 6 gives (6-1)\2 = 2, then 2*2+1 = 5, so the range is 5 to 6.
                Mon.Item(0).Text = CStr((Month(Sdate) - 1) \ 2)
                Mon.Item(0).Text = CStr(Val(Mon.Item(0).Text) * 2 + 1)
                Mon.Item(1).Text = CStr(Val(Mon.Item(0).Text) + 1)
            Case 1
                Me.Text = Me.Text & " Οριστικής Δήλωσης"
                ' Mode 1 covers the whole year, so the month boxes are hidden and fixed to 1
                ' through 12.
                Mon.Item(0).Visible = False
                Mon.Item(1).Visible = False
                Mon.Item(0).Text = "1"
                Mon.Item(1).Text = "12"
            Case 2
                Me.Text = Me.Text & " Αναλυτικής Περιοδικής Δήλωσης"
                ' Mode 2 uses the calendar quarter that contains Sdate.
                Select Case Month(Sdate)
                    Case 1, 2, 3
                        Mon.Item(0).Text = "1"
                        Mon.Item(1).Text = "3"
                    Case 4, 5, 6
                        Mon.Item(0).Text = "4"
                        Mon.Item(1).Text = "6"
                    Case 7, 8, 9
                        Mon.Item(0).Text = "7"
                        Mon.Item(1).Text = "9"
                    Case 10, 11, 12
                        Mon.Item(0).Text = "10"
                        Mon.Item(1).Text = "12"
                End Select
        End Select

        ' A pattern box of all asterisks means no pattern filter.
        Ccode.Item(2).Text = New String("*"c, Ccode.Item(2).MaxLength)
        ' When Scomp is preset, both ends of the range are set to it and looked up, which limits
        ' the run to that one company.
        If Scomp <> "" Then
            Ccode.Item(0).Text = Scomp
            Ccode_Leave(Ccode.Item(0), New System.EventArgs())
            Ccode.Item(1).Text = Scomp
            Ccode_Leave(Ccode.Item(1), New System.EventArgs())
        End If

    End Sub

    Private Sub Oristik_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        ' The high word of KeyData holds the Shift, Ctrl and Alt bits, so Shift is 0 only for
        ' unmodified keys; modified keys are just stored in Keypr.
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        If Shift = 0 Then
            Select Case KeyCode
                Case System.Windows.Forms.Keys.Enter
                    eventArgs.Handled = True
                    ' Enter and Down both move to the next field in tab order and Up moves to the
                    ' previous one, through the shared Lbmodule routines.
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
                    eventArgs.Handled = True
                Case System.Windows.Forms.Keys.Escape
                    Exodos()
                Case System.Windows.Forms.Keys.F3
                    eventArgs.Handled = True
                    ' The search applies only to the two range boxes, not the pattern box; Keypr
                    ' stays F3 so Activated can take the result when this form gets focus back.
                    If Microsoft.VisualBasic.Left(Me.ActiveControl.Name, 5) = "Ccode" AndAlso Ccode.GetIndex(Me.ActiveControl) <= 1 Then
                        LbCompSrch.MdiParent = Main
                        LbCompSrch.Show()
                    End If
                Case System.Windows.Forms.Keys.F10
                    eventArgs.Handled = True
                    OristData()
                    KeyCode = 0
            End Select
        End If
        Keypr = KeyCode
    End Sub

    Private Sub Mon_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Mon.Enter
        Dim Index As Short = Mon.GetIndex(eventSender)
        Mon.Item(Index).SelectionStart = 0
        Mon.Item(Index).SelectionLength = Mon.Item(Index).MaxLength
    End Sub

    Private Sub Mon_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Mon.Leave
        Dim Index As Short = Mon.GetIndex(eventSender)
        FixNumTxt(Mon.Item(Index), 0, False)
        ' An out-of-range month, 0 or above 12, falls back to the month of Sdate, so 13 becomes
        ' Sdate's month.
        If Val(Mon.Item(Index).Text) = 0 Or Val(Mon.Item(Index).Text) > 12 Then Mon.Item(Index).Text = CStr(Month(Sdate))
    End Sub

    Private Sub Etos_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Etos.Enter
        Etos.SelectionStart = 0
        Etos.SelectionLength = Etos.MaxLength
    End Sub

    Private Sub Etos_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Etos.Leave
        FixNumTxt(Etos, 0, False)
        ' A year shorter than four characters is replaced with the year of Sdate.
        If VB.Len(VB.Trim(Etos.Text)) < 4 Then Etos.Text = CStr(VB.Year(Sdate))
    End Sub

    Private Sub Tools_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button2.Click, Button1.Click
        Dim ItmX As ToolStripItem = eventSender
        ' The action depends on the item's position in its tool strip, not on which button it is,
        ' so reordering the strip changes what each one does.
        Select Case ItmX.Owner.Items.IndexOf(ItmX)
            Case 0 ' Ok
                OristData()
            Case 1 ' Exit
                Exodos()
        End Select
    End Sub
    Private Sub OristData()
        Dim Ari As Byte
        Dim sqlStatmt As String
        Dim cx As Integer
        Dim sOria(2) As String

        On Error GoTo ErrHand
        sOria(0) = Ccode.Item(0).Text
        sOria(1) = Ccode.Item(1).Text
        sOria(2) = Ccode.Item(2).Text
        ' sOria holds the low code, the high code and the pattern; FixOria receives them with
        ' length 10 before quotes are doubled for the SQL text.
        FixOria(sOria(0), sOria(1), sOria(2), 10)
        sOria(0) = Replace(sOria(0), "'", "''")
        sOria(1) = Replace(sOria(1), "'", "''")
        sOria(2) = Replace(sOria(2), "'", "''")

        ' Ari is the flag bit for the mode: 1 for mode 0, 2 for mode 1 and 4 for mode 2.
        Ari = 2 ^ OristikSel
        cx = 0

        sqlStatmt = "Select Count(*) From Kins Where Ketos=" & Val(Etos.Text) & " And Kmonth>=" & Val(Mon.Item(0).Text) _
              & " And Kmonth<=" & Val(Mon.Item(1).Text) _
              & " And Ccode>='" & sOria(0) & "' And Ccode<='" & sOria(1) & "'"
        ' The raw box text, not sOria(2), is compared with ten asterisks to decide whether the
        ' Like filter is added.
        If Ccode.Item(2).Text <> New String("*"c, 10) Then
            sqlStatmt = sqlStatmt & " And Ccode Like '" & sOria(2) & "'"
        End If

        ' Each Kflag set lists the values from 0 to 7 that lack the mode's bit, so mode 1 (bit
        ' value 2) keeps 0, 1, 4 and 5; rows that already carry the bit are neither counted nor
        ' updated again.
        Select Case OristikSel
            Case 0 ' Προσωρινη
                sqlStatmt = sqlStatmt & " And Kflag In (0,2,4,6)"
            Case 1 ' Οριστική
                sqlStatmt = sqlStatmt & " And Kflag In (0,1,4,5)"
            Case 2 ' Αναλυτικη
                sqlStatmt = sqlStatmt & " And Kflag In (0,1,2,3)"
        End Select
        RstRslt.Open(sqlStatmt, MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
        ' cx sums the Kins count and, in mode 2, the Oik count.
        cx += RstRslt.Fields(0).Value

        RstRslt.Close()

        If OristikSel = 2 Then
            sqlStatmt = "Select Count(*) From Oik Where Oflag=0 And Oetos=" & Val(Etos.Text) & " And Omonth>=" & Val(Mon.Item(0).Text) _
              & " And Omonth<=" & Val(Mon.Item(1).Text) _
              & " And Ccode>='" & sOria(0) & "' And Ccode<='" & sOria(1) & "'"
            If Ccode.Item(2).Text <> New String("*"c, 10) Then
                sqlStatmt = sqlStatmt & " And Ccode Like '" & sOria(2) & "'"
            End If
            RstRslt.Open(sqlStatmt, MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
            cx += RstRslt.Fields(0).Value

            RstRslt.Close()
        End If

        If cx <> 0 Then
            ' DefaultButton2 makes No the default, so pressing Enter on the prompt cancels.
            If MsgBox("Το προγραμμα θα οριστικοποιήσει " & cx & " εγγραφές.", MsgBoxStyle.Information + MsgBoxStyle.DefaultButton2 _
               + MsgBoxStyle.YesNo, "Επιβεβαίωση οριστικοποίησης") = MsgBoxResult.No Then
                GoTo ExitOrist
            End If
        Else
            ' When nothing matches, error 18 is shown and no update runs.
            ErrMess(18, "", "", 0)
            GoTo ExitOrist
        End If


        ' The update uses the same filters as the count, so the number confirmed is the number of
        ' rows changed; adding Ari to a row whose bit is clear sets just that bit, so Kflag 1 in
        ' mode 1 becomes 3.
        sqlStatmt = "Update Kins Set Kflag=Kflag+" & Ari & " Where Ketos=" & Val(Etos.Text) & " And Kmonth>=" & Val(Mon.Item(0).Text) _
                  & " And Kmonth<=" & Val(Mon.Item(1).Text) _
                  & " And Ccode>='" & sOria(0) & "' And Ccode<='" & sOria(1) & "'"
        If Ccode.Item(2).Text <> New String("*"c, 10) Then
            sqlStatmt = sqlStatmt & " And Ccode Like '" & sOria(2) & "'"
        End If

        Select Case OristikSel
            Case 0 ' Προσωρινη
                sqlStatmt = sqlStatmt & " And Kflag In (0,2,4,6)"
            Case 1 ' Οριστική
                sqlStatmt = sqlStatmt & " And Kflag In (0,1,4,5)"
            Case 2 ' Αναλυτικη
                sqlStatmt = sqlStatmt & " And Kflag In (0,1,2,3)"
        End Select
        MisCon.Execute(sqlStatmt, , ADODB.CommandTypeEnum.adCmdText)

        If OristikSel = 2 Then
            ' Oik rows are taken only when Oflag is 0, and they are set to Ari (4) rather than
            ' incremented.
            sqlStatmt = "Update Oik Set Oflag=" & Ari & " Where Oflag=0 And Oetos=" & Val(Etos.Text) & " And Omonth>=" & Val(Mon.Item(0).Text) _
              & " And Omonth<=" & Val(Mon.Item(1).Text) _
              & " And Ccode>='" & sOria(0) & "' And Ccode<='" & sOria(1) & "'"
            If Ccode.Item(2).Text <> New String("*"c, 10) Then
                sqlStatmt = sqlStatmt & " And Ccode Like '" & sOria(2) & "'"
            End If

            MisCon.Execute(sqlStatmt, , ADODB.CommandTypeEnum.adCmdText)
        End If

        MsgBox("Η οριστικοποίηση εκτελέστηκε κανονικά.", MsgBoxStyle.Information, "Οριστικοποίηση εγγραφών")
        Exit Sub
ErrHand:
        ' Any failure after On Error shows the error's description and ends the routine.
        MsgBox(Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
' Cancellation and the no-match case land here, which skips the success message.
ExitOrist:
        On Error GoTo 0
    End Sub

End Class
