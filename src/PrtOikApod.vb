' Collects print settings and passes them on: a range of company codes and a range of project
' codes, each with a wildcard mask box, plus a month, a year, a copy count and an Apod choice.
' Leaving a code box looks it up through NewCmd, fills the matching description box, and then runs
' FixAll, which enables the project boxes only while both company boxes hold the same non-blank
' code. F3 or a Find button opens a search form; when this form is activated again with KeyPr
' still holding F3, the picked code is taken from Gcode. Enter and the arrow keys move between
' fields, Esc closes the form, and F10 or the toolbar buttons run PrtData. PrtData sets the shared
' Ent values and shows a new Entypa form.
Option Strict Off
Option Explicit On
Imports ADODB
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Partial Public Class PrtOikApod
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Last key code left by KeyDown. It is 0 after a handled Enter, arrow or F10, keeps the raw F3
    ''' code after a search key, and is -1 once an F3 pick has been taken. Activated reads it.
    ''' </summary>
    Dim KeyPr As Short
    ''' <summary>
    ''' Field count filled by CountCtrls at load and passed to Lbmodule when moving between fields.
    ''' </summary>
    Dim FldCnt As Short
    ''' <summary>
    ''' False while the Apod list is dropped down, so Up and Down stay with the list. Leaving the
    ''' list or pressing Enter sets it back to True.
    ''' </summary>
    Dim KeysEnable As Boolean
    Private Sub Antigrafa_Leave(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Antigrafa.Leave

        ' Blank, non-numeric or zero input gives Val 0 and falls back to two copies, the same
        ' default set at load.
        If Val(Antigrafa.Text) = 0 Then Antigrafa.Text = "2"
    End Sub
    Private Sub Apod_DropDown(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Apod.DropDown

        KeysEnable = False
    End Sub
    Private Sub Apod_Leave(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Apod.Leave
        KeysEnable = True
    End Sub
    Private Sub Ccode_Enter(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Ccode.Enter
        ' Ccode(0) and Ccode(1) are the lower and upper bounds of the company range, and Ccode(2)
        ' is the Like mask used by PrtData.
        Dim Index As Short = Ccode.GetIndex(eventSender)

        ' Only the mask box selects its whole text on entry, so typing replaces the asterisk
        ' pattern.
        If Index = 2 Then
            Ccode(2).SelectionStart = 0
            Ccode(2).SelectionLength = Ccode(2).MaxLength
        End If
    End Sub
    Private Sub PrtOikApod_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' The shared CompSel flag is cleared at load and set here on close.
        CompSel = True
    End Sub
    Private Sub Pcode_Enter(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Pcode.Enter
        Dim Index As Short = Pcode.GetIndex(eventSender)

        ' As for Ccode, only the mask box selects all of its text on entry.
        If Index = 2 Then
            Pcode(2).SelectionStart = 0
            Pcode(2).SelectionLength = Pcode(2).MaxLength
        End If
    End Sub
    Private Sub Ccode_Leave(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Ccode.Leave
        Dim Index As Short = Ccode.GetIndex(eventSender)
        Dim rs As Recordset = New Recordset
        ' Boxes 0 and 1 are looked up in Company, and box 2 is only padded.
        Select Case Index
            Case 0, 1
                If Trim(Ccode(Index).Text) = "" Then
                    Cepon(Index).Text = ""
                Else
                    ' The trimmed code goes in as a bound parameter through NewCmd, not joined
                    ' into the SQL text.
                    rs.Open(NewCmd("Select Cepon From Company Where Ccode=?", Trim(Ccode(Index).Text)), , CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
                    If rs.RecordCount > 0 Then
                        Cepon(Index).Text = rs.Fields(0).Value
                    Else
                        ' An unknown code is wiped, so the bound boxes only ever keep codes found
                        ' in Company.
                        Ccode(Index).Text = ""
                        Cepon(Index).Text = ""
                    End If
                    rs.Close()
                End If
            Case 2
                '---- Συμπλήρωση αριστερά για την πλήρη μασκα της εταιρείας----
                Ccode(2).Text = Trim(Ccode(2).Text)
                ' Pads the mask on the right with asterisks to ten characters, so "AB" becomes
                ' "AB********".
                Ccode(2).Text = Ccode(2).Text & New String("*", 10 - Len(Ccode(2).Text))

        End Select
        ' Runs after every leave so the project boxes follow the current company pair.
        FixAll()
        rs = Nothing
    End Sub
    Private Sub Pcode_Leave(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Pcode.Leave
        Dim Index As Short = Pcode.GetIndex(eventSender)
        Dim rs As Recordset = New Recordset
        Select Case Index
            Case 0, 1
                If Trim(Pcode(Index).Text) = "" Then
                    Pper(Index).Text = ""
                    ' Clearing a bound project box returns here, before the FixAll call at the
                    ' end.
                    Exit Sub
                Else
                    ' Project box 0 is checked against Ccode(0) and box 1 against Ccode(1). FixAll
                    ' enables these boxes only when the two company codes are equal.
                    rs.Open(NewCmd("Select Pper From Project Where Ccode=? And Pcode=?", Trim(Ccode(Index).Text), Trim(Pcode(Index).Text)), , CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
                    If rs.RecordCount > 0 Then
                        Pper(Index).Text = rs.Fields(0).Value
                    Else
                        Pcode(Index).Text = ""
                        Pper(Index).Text = ""
                    End If
                    rs.Close()
                End If
            Case 2
                '----Συμπλήρωση αριστερά για την πλήρη μασκα του έργου  ----
                Pcode(2).Text = Trim(Pcode(2).Text)
                ' Same ten-character asterisk padding as the company mask.
                Pcode(2).Text = Pcode(2).Text & New String("*", 10 - Len(Pcode(2).Text))
        End Select
        FixAll()
        rs = Nothing
    End Sub
    Private Sub Exodos()
        '----Εξοδος----
        Me.Close()
    End Sub
    Private Sub Find_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Find.Click
        ' The fifth character of the control name is the button index. Find0 and Find1 serve the
        ' company boxes, and Find2 and Find3 serve project boxes 0 and 1.
        Dim Index As Short = CShort(Mid(eventSender.name, 5, 1))
        '----
        If Index <= 1 Then
            Ccode(Index).Focus()
            ' Focus moves first so that KeyDown sees the target box as ActiveControl and opens the
            ' matching search form.
            PrtOikApod_KeyDown(Me, New System.Windows.Forms.KeyEventArgs(Keys.F3))
        End If
        If Index = 2 Or Index = 3 Then
            Pcode(Index - 2).Focus()
            PrtOikApod_KeyDown(Me, New System.Windows.Forms.KeyEventArgs(Keys.F3))
        End If
    End Sub
    Private Sub PrtOikApod_Activated(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Me.Activated

        If Me.WindowState = FormWindowState.Minimized Then Exit Sub
        '----Αν υπάρχει επιλεγμένη εταιρεία----
        If KeyPr = Keys.F3 Then
            Select Case Microsoft.VisualBasic.Left(Me.ActiveControl.Name, 5)
                Case "Ccode"
                    '---- Εταιρείες ----------------------------------
                    Dim Index As Short = Ccode.GetIndex(Me.ActiveControl)
                    ' A blank Gcode(0) leaves the box unchanged. Calling Ccode_Leave fills the
                    ' description and reruns FixAll as if the code had been typed.
                    If Trim(Gcode(0)) <> "" Then
                        Ccode(Index).Text = Trim(Gcode(0))
                        Call Ccode_Leave(Ccode(Index), New System.EventArgs())
                    End If
                    ' Focus then moves on, from the lower company box to the upper one and from
                    ' the upper one to the mask.
                    If Index = 0 Then Ccode(1).Focus() Else Ccode(2).Focus()
                Case "Pcode"
                    '---- Εταιρεία_Έργο-------------------------------
                    Dim Index As Short = Pcode.GetIndex(Me.ActiveControl)
                    ' Gcode(18) is read as company in characters 1-10 and project in 11-20. With
                    ' "C1" padded to ten characters followed by "P7", and Ccode(0) equal to "C1",
                    ' Pcode gets "P7".
                    If Trim(Microsoft.VisualBasic.Left(Gcode(18), 10)) = Trim(Ccode(0).Text) Then
                        Pcode(Index).Text = Trim(Mid(Gcode(18), 11, 10))
                        Call Pcode_Leave(Pcode(Index), New System.EventArgs())
                        If Index = 0 Then Pcode(1).Focus() Else Pcode(2).Focus()
                    End If
            End Select
            KeyPr = -1 ' The pick is taken once, not again at a later activation.

        End If
        ' KeyPr is 0 after load and after PrtData, so that activation puts the cursor in the lower
        ' company box.
        If KeyPr = 0 Then Ccode(0).Focus()
    End Sub
    Private Sub ForAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Attached at load to every control. Clicks on Find controls and Buttons are passed over,
        ' and any other click calls the form's Activate.
        If Microsoft.VisualBasic.Left(CStr(sender.Name), 4) <> "Find" And Not TypeOf sender Is Button Then
            Activate()
        End If
    End Sub
    Private Sub Frm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Click
        Activate()
    End Sub
    Private Sub PrtOikApod_Load(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles MyBase.Load

        Dim ctl As Control
        Dim AllControls As New List(Of Control)
        ' Walks the tab order with GetNextControl until it returns Nothing. Click handlers are
        ' attached only after the walk, over the collected list.
        ctl = Me.GetNextControl(Me, True) 'Find first control
        AllControls.Add(ctl)

        Do Until ctl Is Nothing ' Create a list with all the controls
            ctl = GetNextControl(ctl, True)
            If Not ctl Is Nothing Then AllControls.Add(ctl)
        Loop

        For Each ctl In AllControls
            AddHandler ctl.Click, AddressOf ForAll_Click
        Next

        Me.Top = VB6.TwipsToPixelsY(150)
        Me.Left = VB6.TwipsToPixelsX(160)
        '---- Προεπιλογή του 1ου στοιχείου (Εταιρείας) ----------------------
        KeyPr = 0
        ' Cleared here and set again in FormClosing.
        CompSel = False
        KeysEnable = True
        LoadPrtImages(Me, 3, ImgLst, Tools)
        FixColors(Me)
        '----Σύνολο πεδίων οθόνης----
        CountCtrls(Me, FldCnt)
        '------------------------------------------------------------------------
        Apod.SelectedIndex = 2
        Antigrafa.Text = "2"
        ' Masks start as all asterisks at their MaxLength. PrtData drops the Like clause when the
        ' company mask is ten asterisks.
        Ccode(2).Text = New String("*", Ccode(2).MaxLength)
        Pcode(2).Text = New String("*", Pcode(2).MaxLength)
        ' Year and month default to those of Sdate.
        Etos.Text = Year(Sdate)
        Mon.Text = Month(Sdate)
        ' A set Scomp fills both bounds with that company and runs each through Ccode_Leave, so
        ' the range starts as one company and the project boxes become usable.
        If Scomp <> "" Then
            Ccode(0).Text = Scomp
            Call Ccode_Leave(Ccode(0), New System.EventArgs())
            Ccode(1).Text = Scomp
            Call Ccode_Leave(Ccode(1), New System.EventArgs())
        End If
        FixAll()

    End Sub
    Private Sub PrtOikApod_KeyDown(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        ' Dividing KeyData by &H10000 leaves only the modifier bits, so any Shift, Ctrl or Alt
        ' makes this nonzero and skips every case.
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        If Shift = 0 Then
            Select Case KeyCode
                Case Keys.Return 'Enter και Arrow-down
                    eventArgs.Handled = True
                    ' Enter moves to the next field whatever KeysEnable is, and turns KeysEnable
                    ' back on.
                    Lbmodule.KeyDown(Me, FldCnt, Me.ActiveControl.TabIndex, True)
                    KeyCode = 0
                    KeysEnable = True
                    Exit Select 'Enter
                Case Keys.Up ' Arrow Up
                    ' While the Apod list is open, the arrows are left to the list.
                    If KeysEnable = True Then
                        eventArgs.Handled = True
                        Lbmodule.KeyUp(Me, FldCnt, Me.ActiveControl.TabIndex, True)
                        KeyCode = 0
                    End If
                Case Keys.Down 'Arrow_Down
                    If KeysEnable = True Then
                        eventArgs.Handled = True
                        Lbmodule.KeyDown(Me, FldCnt, Me.ActiveControl.TabIndex, True)
                        KeyCode = 0
                    End If
                Case Keys.Escape 'Esc
                    eventArgs.Handled = True
                    Call Exodos()
                Case Keys.F3 'F3
                    eventArgs.Handled = True
                    ' Only bound boxes 0 and 1 open a search form, and the mask boxes ignore F3.
                    ' The pick itself is taken later in Activated.
                    If Microsoft.VisualBasic.Left(Me.ActiveControl.Name, 5) = "Ccode" Then 'Αναζήτηση Εταιρειών
                        If Ccode.GetIndex(Me.ActiveControl) <= 1 Then
                            LbCompSrch.MdiParent = Main
                            LbCompSrch.Show()
                        End If
                    End If
                    If Microsoft.VisualBasic.Left(Me.ActiveControl.Name, 5) = "Pcode" Then 'Αναζήτηση Έργων
                        If Pcode.GetIndex(Me.ActiveControl) <= 1 Then
                            ProSrch.MdiParent = Main
                            ProSrch.Show()
                        End If
                    End If
                Case Keys.F10 'F10
                    eventArgs.Handled = True
                    PopSelected = 1 ' F10 runs the first button, the screen.
                    Call PrtData()
                    KeyCode = 0
            End Select
        End If
        ' Handled navigation and F10 zero KeyCode first. F3 keeps its code so that Activated knows
        ' a search was opened.
        KeyPr = KeyCode
    End Sub
    Private Sub PrtData()
        '----Έκτυπωση καρτέλας----
        Dim rs As Recordset = New Recordset
        Dim MyWhere, My0, My1, My2 As String
        Dim FrmEnt As Entypa = New Entypa()
        Dim Cmd As Command

        On Error GoTo ErrorHandler
        KeyPr = 0
        EntJpg = True
        ' PopSelected 1 sets EntShow, 3 and 4 set EntPdf, and 4 also sets EntEmail. Value 2 sets
        ' none of them.
        EntShow = PopSelected = 1
        EntPdf = (PopSelected >= 3)
        KeyPr = 0
        EntProst(0) = 0
        EntProst(1) = 0
        EntEmail = 0
        If PopSelected = 4 Then EntEmail = 1

        PopStr = "Εξοφλητική|Προκαταβολών|Εξοδος|"
        LbPopUp.ShowDialog()

        ' After the popup, PopSelected 1 or 2 picks the kind, and 3, the last entry, or 0 cancels.
        If PopSelected = 3 Or PopSelected = 0 Then Exit Sub '---- Ακύρωση
        EntSel = 5
        ' True only for the second popup choice.
        EntProkat = (PopSelected = 2)
        EntParat = False
        EntChgPg = (PgChg.CheckState = CheckState.Checked)
        EntChgPg = (PgChg.CheckState = CheckState.Checked)

        '----Έως Έργο----
        My0 = Pcode(0).Text : My1 = Pcode(1).Text : My2 = Pcode(2).Text
        ' The project from, to and mask values pass through FixOria and are joined in that order
        ' into EntRst.
        FixOria(My0, My1, My2, 10)
        EntRst = My0 & My1 & My2
        '----Λίστα Εταιρειών ----
        My0 = Ccode(0).Text : My1 = Ccode(1).Text : My2 = Ccode(2).Text
        FixOria(My0, My1, My2, 10)
        EntRec = ""
        ' Bounds are always parameters. The Like clause and its third parameter are added only
        ' when the mask is not ten asterisks.
        MyWhere = "Select Ccode From Company Where Ccode>=? And Ccode<=?"
        If My2 <> New String("*", 10) Then
            MyWhere = MyWhere & " And Ccode Like ?"
            Cmd = NewCmd(MyWhere, My0, My1, My2)
        Else
            Cmd = NewCmd(MyWhere, My0, My1)
        End If
        '----ΣΤΟΙΧΕΙΑ ΒΑΣΗΣ
        rs.Open(Cmd, , CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
        If rs.RecordCount > 0 Then
            rs.MoveFirst()
            Do
                '---- Κωδικοί Εταιρειών σε μασκα (Λίστα) -----------------------------
                EntRec = EntRec & Trim(rs.Fields(0).Value) & New String(" ", 10 - Len(Trim(rs.Fields(0).Value)))
                rs.MoveNext()
            Loop Until rs.EOF
        End If
        rs.Close()
        '---- Ετος ---------------------------------------------------------------------------
        EntEtos(0) = Val(Etos.Text)
        '---- Από, Έως Μήνα-----Από, Έως Αντίγραφα-----
        EntApo = Val(Mon.Text)
        ' The one month fills both EntApo and EntEos, so the range covers that month only.
        EntEos = Val(Mon.Text)
        '---- Αντίγραφα---
        EntAnt = Val(Antigrafa.Text)
        '---- Είδος Αποδοχών -----------------------------------------------------------------
        EntApod = Apod.SelectedIndex
        ' Entypa is shown only when at least one company code fell in range; otherwise the call
        ' ends silently.
        If Trim(EntRec) <> "" Then
            FrmEnt.MdiParent = Main
            FrmEnt.Show()
        End If
        On Error GoTo 0
        rs = Nothing
        Exit Sub
ErrorHandler:
        ' Errors other than 364 are shown in a message box. In every case Resume Next continues
        ' after the failing statement.
        If Err.Number <> 364 Then MsgBox(CStr(Err.Number) & " " & Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ !!!")
        Resume Next
    End Sub
    Private Sub Mon_Enter(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Mon.Enter
        Mon.SelectionStart = 0
        Mon.SelectionLength = Mon.MaxLength
    End Sub
    Private Sub Mon_Leave(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Mon.Leave

        FixNumTxt(Mon, 0, False)
        ' Runs after FixNumTxt. Zero, blank or anything above 12 falls back to the month of Sdate,
        ' so 13 becomes that month.
        If Val(Mon.Text) = 0 Or Val(Mon.Text) > 12 Then Mon.Text = Month(Sdate)
    End Sub
    Private Sub Etos_Enter(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Etos.Enter
        Etos.SelectionStart = 0
        Etos.SelectionLength = Etos.MaxLength
    End Sub
    Private Sub Etos_Leave(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Etos.Leave

        FixNumTxt(Etos, 0, False)
        ' After FixNumTxt, any year shorter than four characters, such as "24", is replaced with
        ' the year of Sdate.
        If Len(Trim(Etos.Text)) < 4 Then
            Etos.Text = Year(Sdate)
        End If
    End Sub
    Private Sub Tools_ButtonClick(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Button1.Click, Button2.Click, Button3.Click, Button4.Click

        Dim MYButton As ToolStripItem = CType(eventSender, ToolStripItem)
        ' The button's position in its toolstrip picks the action. Positions 0-2 set PopSelected
        ' to 1-3, and position 3 closes the form.
        Select Case MYButton.Owner.Items.IndexOf(MYButton)
            Case 0, 1, 2
                PopSelected = MYButton.Owner.Items.IndexOf(MYButton) + 1

                ' The third button asks again. Pdf maps 1 to 3 and Email maps 2 to 4, and 3 or 0
                ' from this popup cancels before PrtData runs.
                If PopSelected = 3 Then
                    PopStr = "Αρχείο Pdf|Αποστολή Email|Εξοδος|"
                    LbPopUp.ShowDialog()
                    If PopSelected = 3 Or PopSelected = 0 Then Exit Sub '---- Ακύρωση
                    PopSelected += 2
                End If
                Call PrtData()
            Case 3
                Call Exodos()
        End Select
    End Sub
    Private Sub FixAll()
        ' Enabled only when both company boxes hold the same non-blank text, such as "C1" and
        ' "C1". The comparison is on the raw text, so trailing spaces count.
        Pcode(0).Enabled = Ccode(0).Text = Ccode(1).Text And Trim(Ccode(0).Text) <> ""
        Pcode(1).Enabled = Pcode(0).Enabled
        Pcode(2).Enabled = Pcode(0).Enabled
        Me.Find(2).Enabled = Pcode(0).Enabled
        Me.Find(3).Enabled = Pcode(0).Enabled
        ' A differing pair clears the project codes and descriptions and resets the mask, so no
        ' project range is kept across companies.
        If Ccode(0).Text <> Ccode(1).Text Then
            Pcode(0).Text = ""
            Pcode(1).Text = ""
            Pcode(2).Text = New String("*", Pcode(2).MaxLength)
            Pper(0).Text = ""
            Pper(1).Text = ""
        End If
    End Sub
    ''' <summary>
    ''' Builds a Command on MisCon with one adVarWChar input parameter of size 255 per value, in
    ''' order. The values fill the ? markers left to right, so callers pass one value per marker.
    ''' </summary>
    Private Function NewCmd(ByVal Sql As String, ByVal ParamArray Values() As String) As Command
        '----Ερώτημα με παραμέτρους----
        Dim Cmd As Command = New Command
        Cmd.ActiveConnection = MisCon
        Cmd.CommandText = Sql
        For Each Value As String In Values
            Cmd.Parameters.Append(Cmd.CreateParameter("", DataTypeEnum.adVarWChar, ParameterDirectionEnum.adParamInput, 255, Value))
        Next
        Return Cmd
    End Function
End Class
