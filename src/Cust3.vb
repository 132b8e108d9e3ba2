' A form that collects a company, a year, a month, an employee code range and a code pattern, then
' hands the list of matching employees to the Entypa form to be shown or written out. Leaving a
' code field looks up the company or employee, and FixAll then enables or clears the employee
' fields depending on whether a company is set. F3 or the Find buttons open a search form. When
' this form is activated again, the picked code is read from Gcode, and KeyPr tells Activated
' which key started that round trip. PrtData passes its results on through the shared Ent*
' variables. When ScrStr is filled, it replaces the range filter with a per-row selection mask.
Option Strict Off
Option Explicit On
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Public Class Cust3
    Inherits System.Windows.Forms.Form
    Dim Prt As New Lbprint
    ''' <summary>
    ''' PrtData reuses this recordset and opens and closes it within each call, so it is never left
    ''' open between calls.
    ''' </summary>
    Dim Rslt As New ADODB.Recordset
    ''' <summary>
    ''' KeyPr holds the last key code left by Cust3_KeyDown, or F4 after Epilbut, and
    ''' Cust3_Activated reads it. FldCnt is filled by CountCtrls and bounds the Enter, Up and Down
    ''' navigation done by Lbmodule.
    ''' </summary>
    Dim KeyPr, FldCnt As Short
    Private Sub Epilbut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Epilbut.Click
        Dim Tp As ADODB.Recordset
        Dim UsrStr, SelStr As String
        Dim Top As Short, Lef As Short

        Tp = New ADODB.Recordset
        UsrStr = ""
        If Trim(Ccode.Text) <> "" Then
            SelStr = "Επιλογή Εργαζομένων"
            ' Only employees of this company who have a Kins row for the entered year and month
            ' are listed. Year and month go through Val, so non-numeric text becomes 0 and simply
            ' matches nothing.
            Tp.Open("Select Eepon,Eonoma From Ergaz Where Ccode='" & Replace(Ccode.Text, "'", "''") & "' And Ecode In (Select Ecode From Kins Where Kins.Ccode=Ergaz.Ccode And Kins.Ecode=Ergaz.Ecode And Ketos=" & Val(Etos.Text) & " And Kmonth=" & Val(Trim(Mon.Text)) & ") Order By Eepon,Ecode", MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
            If Tp.RecordCount > 0 Then
                Tp.MoveFirst()
                Do
                    ' Each employee becomes "surname name|" in one string. Two rows give "A B|C
                    ' D|", the format InitScroll is given.
                    UsrStr = UsrStr & Trim(Tp.Fields(0).Value) & " " & Trim(Tp.Fields(1).Value) & "|"
                    Tp.MoveNext()
                    If Tp.EOF Then Exit Do
                Loop
            End If
            Tp.Close()
        End If
        If UsrStr <> "" Then
            Lbscroll.MdiParent = Main
            Lbscroll.Show()
            ' Centres the list on the main client area. With MainClWid 800 and a width of 400, Lef
            ' is 200.
            Lef = (MainClWid - Lbscroll.Width) / 2
            Top = (MainClHei - Lbscroll.Height) / 2
            Lbscroll.InitScroll(Lef, Top, SelStr, UsrStr, True)
        End If
        ' F4 keeps KeyPr from being 0 or F3, so the next activation neither moves focus to Ccode
        ' nor reads Gcode.
        KeyPr = System.Windows.Forms.Keys.F4
    End Sub
    Private Sub Cust3_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' CompSel is cleared in Cust3_Load and set again here.
        CompSel = True
        Rslt = Nothing
    End Sub
    Private Sub Ccode_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ccode.Leave
        Dim Tp As New ADODB.Recordset
        If Trim(Ccode.Text) = "" Then
            Cepon.Text = ""
            Exit Sub
        End If
        Tp.Open("Select Cepon From Company Where Ccode='" & Replace(Trim(Ccode.Text), "'", "''") & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
        If Tp.RecordCount > 0 Then
            Cepon.Text = Tp.Fields(0).Value
        Else
            ' An unknown company code is erased rather than kept, so FixAll then disables and
            ' clears every employee field.
            Ccode.Text = ""
            Cepon.Text = ""
        End If
        Tp.Close()
        Call FixAll()
    End Sub
    Private Sub Ecode_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ecode.Leave
        Dim Index As Short = Ecode.GetIndex(eventSender)
        Dim Tp As New ADODB.Recordset
        Select Case Index
            Case 0, 1
                If Trim(Ecode(Index).Text) = "" Then
                    Eepon(Index).Text = ""
                    Exit Sub
                End If
                ' An employee is looked up only inside the current company, and the surname and
                ' name are shown together.
                Tp.Open("Select Eepon,Eonoma From Ergaz Where Ccode='" & Replace(Trim(Ccode.Text), "'", "''") & "' And Ecode='" & Replace(Trim(Ecode(Index).Text), "'", "''") & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
                If Tp.RecordCount > 0 Then
                    Eepon(Index).Text = Trim(Tp.Fields(0).Value) & " " & Trim(Tp.Fields(1).Value)
                Else
                    Ecode(Index).Text = ""
                    Eepon(Index).Text = ""
                End If
                Tp.Close()
            Case 2
                Ecode(2).Text = Trim(Ecode(2).Text)
                ' Pads the pattern with asterisks to ten characters, so "AB" becomes "AB********".
                ' Ten asterisks is the value PrtData reads as no pattern.
                Ecode(2).Text = Ecode(2).Text & StrDup(10 - Len(Ecode(2).Text), "*")
        End Select
        Call FixAll()
    End Sub

    Private Sub Ecode_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ecode.Enter
        Dim Index As Short = Ecode.GetIndex(eventSender)
        If Index = 2 Then
            Ecode(2).SelectionStart = 0
            Ecode(2).SelectionLength = Ecode(2).MaxLength
        End If
    End Sub

    Private Sub Exodos()
        Me.Close()
    End Sub

    Private Sub Find_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Find.Click
        ' The index is the fifth character of the button name, so "Find2" gives 2, which focuses
        ' Ecode(1).
        Dim Index As Short = CShort(Mid(eventSender.name, 5, 1))
        If Index = 0 Then
            Ccode.Focus()
        End If
        If Index = 1 Or Index = 2 Then
            Ecode(Index - 1).Focus()
        End If
        ' Focus is moved first because the F3 branch of Cust3_KeyDown picks its search form from
        ' ActiveControl.
        Call Cust3_KeyDown(Me, New System.Windows.Forms.KeyEventArgs(System.Windows.Forms.Keys.F3))
    End Sub
    Private Sub Cust3_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
        If Me.WindowState = System.Windows.Forms.FormWindowState.Minimized Then
            Exit Sub
        End If
        ' When the form is activated again after a search, the picked value is read
        ' from Gcode. Gcode(11) holds the company code in characters 1 to 10 and the employee code
        ' in characters 11 to 20, and it is used only when the company matches.
        If KeyPr = System.Windows.Forms.Keys.F3 Then
            Dim VbStr As String
            VbStr = Strings.Left(Me.ActiveControl.Name, 5)
            Select Case VbStr
                Case "Ccode"
                    If Trim(Gcode(0)) <> "" Then
                        Ccode.Text = Trim(Gcode(0))
                        Call Ccode_Leave(Ccode, New System.EventArgs())
                    End If
                    Etos.Focus()
                Case "Ecode"
                    Dim Index As Short = Ecode.GetIndex(Me.ActiveControl)
                    If Trim(Strings.Left(Gcode(11), 10)) = Trim(Ccode.Text) Then
                        Ecode(Index).Text = Trim(Mid(Gcode(11), 11, 10))
                        Call Ecode_Leave(Ecode(Index), New System.EventArgs())
                        ' After the first code, focus goes to the second one. After the second, it
                        ' goes to the pattern field.
                        If Index = 0 Then
                            Ecode(1).Focus()
                        Else
                            Ecode(2).Focus()
                        End If
                    End If
            End Select
        End If
        ' Only a zero KeyPr sends focus back to Ccode. Cust3_Load and PrtData reset it to 0, and
        ' Enter, Up and Down leave 0 as well.
        If KeyPr = 0 Then
            Ccode.Focus()
        End If
    End Sub
    Private Sub ForAll_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Clicks on Find buttons and on Button controls are left alone. Any other control
        ' activates the form.
        If Strings.Left(sender.Name, 4) <> "Find" And Not TypeOf sender Is System.Windows.Forms.Button Then
            Me.Activate()
        End If
    End Sub
    Private Sub Frm_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Click
        Me.Activate()
    End Sub
    Private Sub Cust3_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim listControls As New List(Of System.Windows.Forms.Control)
        ' Walks every control in tab order, including nested ones, so that ForAll_Click is
        ' attached to each of them.
        Dim control As Windows.Forms.Control = Me.GetNextControl(Me, True)
        listControls.Add(control)
        While Not control Is Nothing
            control = Me.GetNextControl(control, True)
            If Not control Is Nothing Then
                listControls.Add(control)
            End If
        End While

        For Each item As System.Windows.Forms.Control In listControls
            AddHandler item.Click, New System.EventHandler(AddressOf ForAll_Click)
        Next
        Me.Top = VB6.TwipsToPixelsY(150)
        Me.Left = VB6.TwipsToPixelsX(160)
        KeyPr = 0
        CompSel = False
        ScrStr = ""
        Call FixColors(Me)
        Call CountCtrls(Me, FldCnt)
        ' The pattern field starts as all asterisks, meaning no pattern filter.
        Ecode(2).Text = StrDup(Ecode(2).MaxLength, "*")
        Etos.Text = Year(Sdate)
        Mon.Text = Month(Sdate)
        If Scomp <> "" Then
            Ccode.Text = Scomp
            Call Ccode_Leave(Ccode, New System.EventArgs())
        End If
        Call FixAll()
    End Sub
    Private Sub Cust3_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        ' The modifier flags sit above the low 16 bits of KeyData. Plain F3 gives 0, while
        ' Shift+F3 (&H10072) gives 1, so keys pressed with any modifier are ignored here.
        Dim Shift As Short = CShort(eventArgs.KeyData \ &H10000)
        If Shift = 0 Then
            Select Case KeyCode
                Case System.Windows.Forms.Keys.Return
                    eventArgs.Handled = True
                    ' Enter moves forward just like Down. Setting KeyCode to 0 stores KeyPr as 0.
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
                    Call Exodos()
                Case System.Windows.Forms.Keys.F3
                    eventArgs.Handled = True
                    Dim VbStr As String
                    VbStr = Strings.Left(Me.ActiveControl.Name, 5)
                    Select Case VbStr
                        Case "Ccode"
                            LbCompSrch.MdiParent = Main
                            LbCompSrch.Show()
                        Case "Ecode"
                            Dim Index As Short = Ecode.GetIndex(Me.ActiveControl)
                            ' The pattern field, index 2, has no search form.
                            If Index <= 1 Then
                                ErgSrch.MdiParent = Main
                                ErgSrch.Show()
                            End If
                    End Select
                Case System.Windows.Forms.Keys.F10
                    eventArgs.Handled = True
                    Call PrtData()
                    KeyCode = 0
            End Select
        End If
        KeyPr = KeyCode
    End Sub

    Private Sub Mon_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Mon.Enter
        Mon.SelectionStart = 0
        Mon.SelectionLength = Mon.MaxLength
    End Sub

    Private Sub Mon_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Mon.Leave
        Call FixNumTxt(Mon, 0, False)
        ' A month of 0 or above 12 falls back to the month of Sdate.
        If Val(Mon.Text) = 0 Or Val(Mon.Text) > 12 Then Mon.Text = Month(Sdate)
    End Sub
    Private Sub Etos_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Etos.Enter
        Etos.SelectionStart = 0
        Etos.SelectionLength = Etos.MaxLength
    End Sub

    Private Sub Etos_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Etos.Leave
        Call FixNumTxt(Etos, 0, False)
        ' A year shorter than four digits falls back to the year of Sdate.
        If Len(Trim(Etos.Text)) < 4 Then
            Etos.Text = Year(Sdate)
        End If
    End Sub
    Private Sub Tools_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button1.Click, Button2.Click, Button3.Click
        Dim Button As System.Windows.Forms.ToolStripItem = CType(eventSender, System.Windows.Forms.ToolStripItem)
        ' The button's position in its toolbar decides the action. Positions 0 and 1 set
        ' PopSelected to 1 or 2 before output, and position 2 closes the form. F10 calls PrtData
        ' with whatever PopSelected already holds.
        Select Case Button.Owner.Items.IndexOf(Button)
            Case 0, 1
                PopSelected = Button.Owner.Items.IndexOf(Button) + 1
                Call PrtData()
            Case 2
                Call Exodos()
        End Select
    End Sub
    Private Sub FixAll()
        ' All employee fields and their Find buttons depend on a company being entered. Without
        ' one, the codes and names are emptied and the pattern goes back to all asterisks.
        Ecode(0).Enabled = Trim(Ccode.Text) <> ""
        Ecode(1).Enabled = Ecode(0).Enabled
        Ecode(2).Enabled = Ecode(0).Enabled
        Find(1).Enabled = Ecode(0).Enabled
        Find(2).Enabled = Ecode(0).Enabled
        If Trim(Ccode.Text) = "" Then
            Ecode(0).Text = ""
            Ecode(1).Text = ""
            Ecode(2).Text = StrDup(Ecode(2).MaxLength, "*")
            Eepon(0).Text = ""
            Eepon(1).Text = ""
        End If
    End Sub
    Private Sub PrtData()
        Dim CompStr, TmpStr1, TmpStr2, TmpStr3 As String
        Dim TmpLng As Integer
        Dim Tp As Byte
        Dim Apl As New Entypa
        On Error GoTo Err_Renamed
        If Trim(Ccode.Text) = "" Then
            Exit Sub
        End If
        'Αρχικοποιηση Μεταβλητων
        EntCrypt = False
        EntPdf = False
        EntEmail = 0
        ' PopSelected 1 shows the output on screen. PopSelected 2 selects PDF and sets EntEmail to
        ' 2.
        EntShow = (PopSelected = 1)
        EntPdf = (PopSelected = 2)
        If EntPdf Then EntEmail = 2
        ' The company code is padded with spaces to ten characters, so "C1" becomes "C1" followed
        ' by eight spaces.
        EntSel = 41 : EntRst = "" : EntRec = Ccode.Text & StrDup(10 - Len(Ccode.Text), " ")
        TmpStr1 = Ecode(0).Text : TmpStr2 = Ecode(1).Text : TmpStr3 = Ecode(2).Text
        ' The text box values are copied into locals first, so whatever FixOria does to its
        ' arguments never reaches the text boxes.
        FixOria(TmpStr1, TmpStr2, TmpStr3, 10)
        CompStr = "Select Ecode From Ergaz Where Ccode='" & Replace(Ccode.Text, "'", "''") & "' And Ecode In (Select Ecode From Kins Where Kins.Ccode=Ergaz.Ccode And Kins.Ecode=Ergaz.Ecode And Ketos=" & Val(Etos.Text) & " And Kmonth=" & Val(Trim(Mon.Text)) & ") "
        ' An empty ScrStr means the range and pattern filters apply. A filled ScrStr skips them
        ' and selects rows by position instead.
        If ScrStr = "" Then
            CompStr = CompStr & "And Ecode>='" & Replace(Trim(TmpStr1), "'", "''") & "' And Ecode<='" & Replace(Trim(TmpStr2), "'", "''") & "'"
            ' A pattern of ten asterisks adds no Like filter.
            If TmpStr3 <> StrDup(10, "*") Then
                CompStr = CompStr & " And Ecode Like '" & Replace(Trim(TmpStr3), "'", "''") & "' "
            End If
        End If
        CompStr = CompStr & "Order By Eepon,Ecode"
        Rslt.Open(CompStr, MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
        If Rslt.RecordCount > 0 Then
            Rslt.MoveFirst()
            TmpLng = 0
            Do
                TmpLng = TmpLng + 1
                ' TmpLng is the 1-based row number. With ScrStr "101", rows 1 and 3 are kept and
                ' row 2 is skipped.
                If Mid(ScrStr, TmpLng, 1) = "1" Or ScrStr = "" Then
                    EntRst = EntRst & "'" & Trim(Rslt.Fields(0).Value) & "',"
                End If
                Rslt.MoveNext()
                If Rslt.EOF Then Exit Do
            Loop
        End If
        Rslt.Close()
        ' Drops the trailing comma, so "'E1','E2'," becomes "'E1','E2'". Len is used as a true or
        ' false test here.
        If Len(EntRst) Then EntRst = Strings.Left(EntRst, Len(EntRst) - 1)
        EntEtos(0) = Val(Etos.Text)
        EntApo = Val(Mon.Text)
        EntAnt = 1
        EntApodEpil = ""
        ' The indexes of the checked period boxes are joined with commas. Boxes 0 and 2 checked
        ' give "0,2".
        For Tp = 0 To 8
            If Pperiod(Tp).CheckState = System.Windows.Forms.CheckState.Checked Then
                EntApodEpil = EntApodEpil & CStr(Tp) & ","
            End If
        Next
        If Len(EntApodEpil) Then EntApodEpil = Strings.Left(EntApodEpil, Len(EntApodEpil) - 1)
        ' Entypa is opened only when a company is set and at least one employee was selected.
        If Trim(EntRec) <> "" And Trim(EntRst) <> "" Then
            Apl.MdiParent = Main
            Apl.Show()
        End If
        ' Clearing ScrStr and KeyPr makes the next run use the range filters again and lets
        ' activation refocus Ccode.
        ScrStr = ""
        KeyPr = 0
        On Error GoTo 0
        Exit Sub
Err_Renamed:
        ' Error 364 is passed over silently. Other errors are shown, and in every case Resume Next
        ' continues with the following statement.
        If Err.Number <> 364 Then
            MsgBox(Err.Number & " " & Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ !!!")
        End If
        Resume Next
    End Sub
End Class
