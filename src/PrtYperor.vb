' Collects a company, a branch code, a year, a month, a day range and an employee range or pick
' list, and starts either a printed or on-screen overtime report or an overtime submission.
' Lookups on leaving a field fill the description boxes or clear bad codes. F3 and the Find
' buttons open search forms; their pick comes back through Gcode when the form is activated again.
' PrtData fills the shared Ent* globals and opens Entypa. Tools_ButtonClick builds a quoted
' employee list and either shows InterYperor or writes an XML file through FixYperXML.
Imports ADODB
Imports Microsoft.VisualBasic.Compatibility
Public Class PrtYperor
    ''' <summary>
    ''' Shared by several methods, each of which opens it and closes it again; it must be closed
    ''' before the next Open or ADODB raises an error.
    ''' </summary>
    Dim RstRslt As New Recordset
    ''' <summary>
    ''' KeyPr holds the last key handled by the form. Activated reads it: F3 means a search form may
    ''' have left a pick in Gcode, and 0 sends focus back to Ccode.
    ''' </summary>
    Dim KeyPr As Short, FldCnt As Short
    Dim ProsType As Byte, Sql As String
    Dim RowNo As Integer
    ''' <summary>
    ''' Clears both boxes when the company code is not found, so later queries never run with a code
    ''' that has no Company row.
    ''' </summary>
    Private Sub Ccode_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ccode.Leave
        Dim RstCh As New Recordset
        ' A blank code only clears the description, with no query.
        If Trim(Ccode.Text) = "" Then
            Cepon.Text = ""
        Else
            RstCh.Open("Select Cepon,Cmon From Company Where Ccode='" & Replace(Trim(Ccode.Text), "'", "''") & "'", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
            If RstCh.RecordCount > 0 Then
                Cepon.Text = RstCh.Fields(0).Value
            Else
                Ccode.Text = "" : Cepon.Text = ""
            End If
            RstCh.Close() : RstCh = Nothing
        End If
    End Sub
    ''' <summary>
    ''' Every exit path (Escape and the last toolbar button) goes through this method.
    ''' </summary>
    Private Sub Exodos()
        Close()
    End Sub
    Private Sub Epilbut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Epilbut.Click
        ' Str1 collects one "surname name|" entry per employee. Lbscroll splits it into its pick
        ' list and later writes ScrStr, one "1"/"0" flag per row.
        Dim Str1 As String = "", Posx As Short, Text1 As String, Posy As Short
        If Trim(Ccode.Text) <> "" Then
            Text1 = "Επιλογή Εργαζομένων"
            ' Only employees with a Kins row for the chosen year and month are listed, ordered by
            ' Eepon then Ecode. PrtData and Tools_ButtonClick repeat this filter and order
            ' exactly, because ScrStr flags are matched to rows by position.
            RstRslt.Open("Select Eepon,Eonoma From Ergaz Where Ccode='" & Replace(Ccode.Text, "'", "''") & "' And EypalOrom<=2 And Ecode In (Select Ecode From Kins Where Kins.Ccode=Ergaz.Ccode And Kins.Ecode=Ergaz.Ecode And Ketos=" & Val(Etos.Text) & " And Kmonth=" & Val(Mon.Text) & ") Order By Eepon,Ecode", MisCon, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockReadOnly)
            If RstRslt.RecordCount > 0 Then
                RstRslt.MoveFirst()
                Do Until RstRslt.EOF
                    Str1 = Str1 & Trim(RstRslt.Fields(0).Value) & " " & Trim(RstRslt.Fields(1).Value) & "|"
                    RstRslt.MoveNext()
                Loop
            End If
            RstRslt.Close()
        End If
        If Str1 <> "" Then
            Lbscroll.MdiParent = Main
            Lbscroll.Show()
            ' Centres the list inside the main window's client area.
            Posx = (MainClWid - Lbscroll.Width) / 2 : Posy = (MainClHei - Lbscroll.Height) / 2
            Lbscroll.InitScroll(Posx, Posy, Text1, Str1, True)
        End If
        ' F4 is neither F3 nor 0, so the next Activated neither reads Gcode nor moves focus.
        KeyPr = Keys.F4
    End Sub
    Private Sub Find_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Find.Click
        Dim Indx As Short
        ' The index is the fifth character of the button name, e.g. Find2 gives 2.
        Indx = Mid(eventSender.name, 5, 1)
        ' Index 0 searches companies. Every other index first focuses Ycode, and 2 or 3 then moves
        ' on to Ecode(0) or Ecode(1), so the simulated F3 below opens the search form that matches
        ' the focused box.
        If Indx = 0 Then
            Ccode.Focus()
        Else
            Ycode.Focus()
        End If
        If Indx = 2 Or Indx = 3 Then Ecode(Indx - 2).Focus()
        PrtYperor_KeyDown(Me, New System.Windows.Forms.KeyEventArgs(Keys.F3))
    End Sub
    Private Sub PrtYperor_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
        If WindowState = FormWindowState.Minimized Then Exit Sub
        Dim Indx As Short, Typos As String
        ' Runs only when F3 opened a search form. The pick is read from the Gcode slot for the
        ' focused field.
        If KeyPr = Keys.F3 Then
            Typos = Strings.Left(ActiveControl.Name, 5)
            Select Case Typos
                Case "Ccode"
                    If Trim(Gcode(0)) <> "" Then Ccode.Text = Trim(Gcode(0)) : Ccode_Leave(Ccode, New System.EventArgs())
                    Ycode.Focus()
                Case "Ycode"
                    ' Gcode(5) holds the company code in its first 10 characters and the branch
                    ' code in characters 11 to 14. It is used only when it belongs to the company
                    ' now entered.
                    If Trim(Strings.Left(Gcode(5), 10)) = Trim(Ccode.Text) Then
                        Ycode.Text = Trim(Mid(Gcode(5), 11, 4)) : Ycode_Leave(Ycode, New System.EventArgs())
                        Etos.Focus()
                    End If
                Case "Ecode"
                    Indx = Ecode.GetIndex(ActiveControl)
                    ' Gcode(11) holds the company code in characters 1 to 10 and the employee code
                    ' in 11 to 20. After Ecode(0) focus moves to Ecode(1), and after Ecode(1) it
                    ' moves to the pattern box Ecode(2).
                    If Trim(Strings.Left(Gcode(11), 10)) = Trim(Ccode.Text) Then
                        Ecode(Indx).Text = Trim(Mid(Gcode(11), 11, 10)) : Ecode_Leave(Ecode(Indx), New System.EventArgs())
                        If Indx = 0 Then Ecode(1).Focus() Else Ecode(2).Focus()
                    End If
            End Select
            KeyPr = -1 ' The pick is taken once, not again at a later activation.
        End If
        If KeyPr = 0 Then Ccode.Focus()
    End Sub
    Private Sub Ecode_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ecode.Enter
        Dim Indx As Short
        Indx = Ecode.GetIndex(eventSender)
        ' Only the pattern box selects its whole text on entry.
        If Indx <> 2 Then Exit Sub
        Ecode(2).SelectionStart = 0 : Ecode(2).SelectionLength = Ecode(2).MaxLength
    End Sub
    Private Sub Ecode_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ecode.Leave
        Dim Indx As Short
        Indx = Ecode.GetIndex(eventSender)
        Select Case Indx
            ' Boxes 0 and 1 are the from and to employee codes. An unknown code is blanked
            ' together with its description.
            Case 0, 1
                If Trim(Ecode(Indx).Text) = "" Then Eepon(Indx).Text = "" : GoTo EdwEnd1
                RstRslt.Open("Select Eepon,Eonoma From Ergaz Where Ccode='" & Replace(Trim(Ccode.Text), "'", "''") & "' And Ecode='" & Replace(Trim(Ecode(Indx).Text), "'", "''") & "'", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
                If RstRslt.RecordCount > 0 Then
                    Eepon(Indx).Text = Trim(RstRslt.Fields(0).Value) & " " & Trim(RstRslt.Fields(1).Value)
                Else
                    Ecode(Indx).Text = "" : Eepon(Indx).Text = ""
                End If
                RstRslt.Close()
            Case 2
                ' Box 2 is a LIKE pattern padded with "*" to 10 characters, e.g. "A1" becomes
                ' "A1********". FixYperXML treats ten stars as no pattern.
                Ecode(2).Text = Trim(Ecode(2).Text)
                Ecode(2).Text = Ecode(2).Text & New String("*", 10 - Len(Ecode(2).Text))
        End Select
EdwEnd1:
    End Sub
    Private Sub ForAll_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Clicks on Find buttons and other buttons are left to their own handlers. A click on any
        ' other control brings the form to the front.
        If Strings.Left(sender.Name, 4) <> "Find" And Not TypeOf sender Is Button Then Activate()
    End Sub
    Private Sub Frm_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Click
        Activate()
    End Sub
    Private Sub PrtYperor_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Load
        ' Walks the whole tab order from the form, so nested controls are included, and attaches
        ' ForAll_Click to each control found.
        Dim ctlList As List(Of Control) = New List(Of Control), Indx As Control
        Dim ctl As Control = GetNextControl(Me, True)
        ctlList.Add(ctl)
        While ctl IsNot Nothing
            ctl = GetNextControl(ctl, True)
            If ctl IsNot Nothing Then
                ctlList.Add(ctl)
            End If
        End While
        For Each Indx In ctlList
            AddHandler Indx.Click, AddressOf Me.ForAll_Click
        Next Indx
        ' KeyPr = 0 makes the first Activated put focus on Ccode.
        Top = VB6.TwipsToPixelsY(150) : Left = VB6.TwipsToPixelsX(160) : KeyPr = 0
        CompSel = False : ScrStr = "" : CheckSel = 3 : LoadPrtImages(Me, 5, ImgLst, Tools) : FixColors(Me) : CountCtrls(Me, FldCnt)
        ' Year and month default to Sdate, and the day range defaults to the whole month, e.g. 1
        ' to 28 for February of a non-leap year.
        Etos.Text = Year(Sdate) : Mon.Text = Month(Sdate)
        Ecode(2).Text = New String("*", Ecode(2).MaxLength)
        ApoDay.Text = "1" : EosDay.Text = GetMaxMonthDay(Val(Etos.Text), Val(Mon.Text))
        YperType.SelectedIndex = 0
        ' A company already chosen elsewhere in Scomp is filled in and looked up at once.
        If Scomp <> "" Then Ccode.Text = Scomp : Ccode_Leave(Ccode, New System.EventArgs())
    End Sub
    Private Sub PrtYperor_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Dividing KeyData by &H10000 leaves only the modifier bits (Shift 1, Ctrl 2, Alt 4), so
        ' only unmodified keys are handled.
        Dim KeyCode As Short = eventArgs.KeyCode, Shift As Short = eventArgs.KeyData \ &H10000, Typos As String
        If Shift = 0 Then
            Select Case KeyCode
                Case Keys.Enter, Keys.Down
                    eventArgs.Handled = True
                    ' Enter and Down move to the next field in tab order; Up moves back. KeyCode
                    ' is set to 0 so KeyPr becomes 0.
                    Lbmodule.KeyDown(Me, FldCnt, ActiveControl.TabIndex, True) : KeyCode = 0
                Case Keys.Up
                    Lbmodule.KeyUp(Me, FldCnt, ActiveControl.TabIndex, True) : KeyCode = 0
                Case Keys.Escape
                    eventArgs.Handled = True
                    Call Exodos()
                Case Keys.F3
                    eventArgs.Handled = True
                    Typos = Strings.Left(ActiveControl.Name, 5)
                    Select Case Typos
                        Case "Ccode" : LbCompSrch.MdiParent = Main : LbCompSrch.Show()
                        Case "Ycode" : YpoSrch.MdiParent = Main : YpoSrch.Show()
                        ' Only the from and to boxes have a search form. The pattern box ignores
                        ' F3.
                        Case "Ecode" : If Ecode.GetIndex(ActiveControl) <= 1 Then ErgSrch.MdiParent = Main : ErgSrch.Show()
                    End Select
                Case Keys.F10
                    eventArgs.Handled = True
                    ' F10 is a shortcut for the first output choice (1), which PrtData treats as
                    ' the screen.
                    PopSelected = 1 : Call PrtData() : KeyCode = 0
            End Select
        End If
        ' Stored for Activated. F3 stays as F3 so the pick is read when the search form closes.
        KeyPr = KeyCode
    End Sub
    Private Sub PrtData()
        Dim Str1 As String, Str2 As String, Str3 As String
        Dim Entypo As New Entypa
        ' Nothing happens until company, branch, year and month are all filled in.
        If Trim(Ccode.Text) = "" Or Trim(Ycode.Text) = "" Or Val(Etos.Text) = 0 Or Val(Mon.Text) = 0 Then Exit Sub
        On Error GoTo 364
        KeyPr = 0
        ' EntRec is the company code padded to 10 characters.
        EntRec = Ccode.Text & New String(" ", 10 - Len(Ccode.Text))
        Str1 = Ecode(0).Text : Str2 = Ecode(1).Text : Str3 = Ecode(2).Text
        ' By default EntRst is "^" followed by the from, to and pattern values, each of width 10.
        FixOria(Str1, Str2, Str3, 10) : EntRst = "^" & Str1 & Str2 & Str3
        ' When a pick list exists in ScrStr, it replaces the range. EntRst becomes the 10-wide
        ' codes of flagged rows, e.g. ScrStr "101" over rows A, B, C gives "A" and "C", each
        ' padded to 10. If nothing is flagged, EntRst stays empty and carries no "^".
        If Trim(Ccode.Text) <> "" And ScrStr <> "" Then
            EntRst = "" : Sql = "Select Ecode From Ergaz Where Ccode='" & Replace(Ccode.Text, "'", "''") & "' And EypalOrom<=2 And Ecode In (Select Ecode From Kins Where Kins.Ccode=Ergaz.Ccode And Kins.Ecode=Ergaz.Ecode And Ketos=" & Val(Etos.Text) & " And Kmonth=" & Val(Mon.Text) & ") Order By Eepon,Ecode"
            RstRslt.Open(Sql, MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
            If RstRslt.RecordCount > 0 Then
                RstRslt.MoveFirst() : RowNo = 0
                Do Until RstRslt.EOF
                    RowNo = RowNo + 1
                    If Mid(ScrStr, RowNo, 1) = "1" Then
                        EntRst = EntRst & Trim(RstRslt.Fields(0).Value) & New String(" ", 10 - Len(Trim(RstRslt.Fields(0).Value)))
                    End If
                    RstRslt.MoveNext()
                Loop
            End If
            RstRslt.Close()
        End If
        ' EntShow is the comparison PopSelected = 1 (screen). EntPdf is set for choices 3 and 4,
        ' and EntEmail only for 4.
        EntSel = 8 : EntShow = PopSelected = 1 : EntEtos(0) = Val(Etos.Text)
        EntApo = Val(Mon.Text) : EntAday = Val(ApoDay.Text) : EntEday = Val(EosDay.Text)
        EntPdf = PopSelected >= 3 : EntEmail = 0 : If PopSelected = 4 Then EntEmail = 1
        Lbprog.EntYpo = Ycode.Text : Entypo.MdiParent = Main : Entypo.Show()
        On Error GoTo 0 : Exit Sub
364:    If Err.Number <> 364 Then MsgBox(CStr(Err.Number) & " " & Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ !!!")
        Resume Next
    End Sub
    Private Sub Mon_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Mon.Enter
        Mon.SelectionStart = 0 : Mon.SelectionLength = Mon.MaxLength
    End Sub
    Private Sub Mon_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Mon.Leave
        ' A month of 0 or above 12 falls back to the month of Sdate.
        FixNumTxt(Mon, 0, False)
        If Val(Mon.Text) = 0 Or Val(Mon.Text) > 12 Then Mon.Text = Month(Sdate)
    End Sub
    Private Sub Etos_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Etos.Enter
        Etos.SelectionStart = 0 : Etos.SelectionLength = Etos.MaxLength
    End Sub
    Private Sub Etos_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Etos.Leave
        ' Fewer than four digits is taken as no year, and the year of Sdate is used.
        FixNumTxt(Etos, 0, False) : If Len(Trim(Etos.Text)) < 4 Then Etos.Text = Year(Sdate)
    End Sub
    Private Sub ApoDay_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ApoDay.Enter
        ApoDay.SelectionStart = 0 : ApoDay.SelectionLength = ApoDay.MaxLength
    End Sub
    Private Sub ApoDay_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ApoDay.Leave
        FixNumTxt(ApoDay, 0, False) : If Val(ApoDay.Text) = 0 Or Val(ApoDay.Text) > 31 Then ApoDay.Text = "1"
    End Sub
    Private Sub EosDay_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles EosDay.Enter
        EosDay.SelectionStart = 0 : EosDay.SelectionLength = EosDay.MaxLength
    End Sub
    Private Sub EosDay_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles EosDay.Leave
        FixNumTxt(EosDay, 0, False)
        ' A bad end day falls back to the last day of the chosen month, not to 31.
        If Val(EosDay.Text) = 0 Or Val(EosDay.Text) > 31 Then EosDay.Text = GetMaxMonthDay(Val(Etos.Text), Val(Mon.Text))
    End Sub
    Private Sub PrtYperor_MouseUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Me.MouseUp
        ' MouseButtons values are multiples of &H100000, so Right (&H200000) gives 2.
        Dim Button As Short = eventArgs.Button \ &H100000
        Dim X As Single = VB6.PixelsToTwipsX(eventArgs.X), Y As Single = VB6.PixelsToTwipsY(eventArgs.Y)
        If Button = 2 Then
            PopStr = "Οθόνη|Εκτυπωτής|Εξοδος|"
            LbPopUp.ShowDialog()
            ' Third entry is exit and 0 is closing with no pick. Entries 1 and 2 go to PrtData as
            ' the output choice.
            If PopSelected = 3 Or PopSelected = 0 Then Exit Sub
            Call PrtData()
        End If
    End Sub
    Private Sub PrtYperor_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        CompSel = True
    End Sub
    Private Sub Tools_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button1.Click, Button2.Click, Button3.Click, Button4.Click, Button5.Click
        Dim Indx As Short
        ' The toolbar item's position selects the action: 0 to 2 are output choices, 3 is the
        ' overtime submission and 4 is exit.
        Indx = eventSender.Owner.Items.IndexOf(eventSender)
        Select Case Indx
            Case 0, 1, 2
                PopSelected = eventSender.Owner.Items.IndexOf(eventSender) + 1
                If PopSelected = 3 Then
                    PopStr = "Αρχείο Pdf|Αποστολή Email|Εξοδος|"
                    LbPopUp.ShowDialog()
                    If PopSelected = 3 Or PopSelected = 0 Then Exit Sub
                    ' The second popup returns 1 or 2, shifted to 3 or 4 so PrtData can tell PDF
                    ' from email. E.g. email gives 2 + 2 = 4.
                    PopSelected = PopSelected + 2
                End If
                Call PrtData()
            Case 3
                If Trim(Ccode.Text) = "" Or Trim(Ycode.Text) = "" Or Val(Etos.Text) = 0 Or Val(Mon.Text) = 0 Then Exit Sub
                ' Only type 0 offers the choice between electronic submission (1) and the XML file
                ' (2). Type 1 always goes to InterYperor.
                If YperType.SelectedIndex = 0 Then
                    PopStr = "Ηλεκτρονική Αποστολή|Χρήση XML Αρχείου|Εξοδος|"
                    LbPopUp.ShowDialog()
                    If PopSelected = 3 Or PopSelected = 0 Then Exit Sub
                End If
                EntRst = ""
                If Trim(Ccode.Text) <> "" And ScrStr <> "" Then
                    Sql = "Select Ecode From Ergaz Where Ccode='" & Replace(Ccode.Text, "'", "''") & "' And EypalOrom<=2 And Ecode In (Select Ecode From Kins Where Kins.Ccode=Ergaz.Ccode And Kins.Ecode=Ergaz.Ecode And Ketos=" & Val(Etos.Text) & " And Kmonth=" & Val(Mon.Text) & ") Order By Eepon,Ecode"
                    RstRslt.Open(Sql, MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
                    If RstRslt.RecordCount > 0 Then
                        RstRslt.MoveFirst() : RowNo = 0
                        Do Until RstRslt.EOF
                            RowNo = RowNo + 1
                            ' Unlike PrtData, the flagged codes are quoted and escaped for a SQL
                            ' IN list, e.g. "101" over A, B, C gives "('A','C')" after the
                            ' trailing comma is cut.
                            If Mid(ScrStr, RowNo, 1) = "1" Then EntRst = EntRst & "'" & Replace(Trim(RstRslt.Fields(0).Value), "'", "''") & "',"
                            RstRslt.MoveNext()
                        Loop
                    End If
                    RstRslt.Close() : If EntRst <> "" Then EntRst = "(" & Strings.Left(EntRst, Len(EntRst) - 1) & ")"
                End If
                ' Type 1, or type 0 with the first popup entry, shows InterYperor. The remaining
                ' cases write the XML file.
                If YperType.SelectedIndex = 1 Or (YperType.SelectedIndex = 0 And PopSelected = 1) Then
                    InterYperor.ShowDialog()
                Else
                    Call FixYperXML()
                End If
            Case 4
                Exodos()
        End Select
    End Sub
    Private Sub Ycode_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ycode.Leave
        Dim RstCh As New Recordset
        ' Same rule as Ccode_Leave: an unknown branch code is blanked, and the lookup is limited
        ' to the current company.
        If Trim(Ycode.Text) = "" Then
            Yaddr.Text = ""
        Else
            RstCh.Open("Select Yaddr From Ypo Where Ccode='" & Replace(Trim(Ccode.Text), "'", "''") & "' And Ycode='" & Replace(Trim(Ycode.Text), "'", "''") & "'", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
            If RstCh.RecordCount > 0 Then
                Yaddr.Text = RstCh.Fields(0).Value
            Else
                Ycode.Text = "" : Yaddr.Text = ""
            End If
            RstCh.Close() : RstCh = Nothing
        End If
    End Sub
    Private Sub FixYperXML()
        Dim Sql As String, Str2 As String, Str3 As String, Str4 As String
        ' TotDays and Xronos are filled by CntDH for each row, and only TotDays is used.
        Dim RstXml As New Recordset, TotDays As Byte, Xronos As Single
        On Error GoTo EdwErr
        Dim Prodosia As Boolean = False
        Str2 = Ecode(0).Text : Str3 = Ecode(1).Text : Str4 = Ecode(2).Text
        FixOria(Str2, Str3, Str4, 10)
        ' Rows are KinsYper entries joined to the employee, Kins, company, branch and ErgRest. The
        ' named columns come after KinsYper.*, so they are read by offsets from the end of the
        ' field list: Count-1 is CikaPass, Count-2 CikaCode, down to Count-16 for KoinCode.
        Sql = "Select KinsYper.*,Ypo.KoinCode,Ypo.YkadEfor,Ypo.SepeCode,(Select Ocode From Orario Where Orario.Ocode=Ergaz.Eorario) As Ores,ErgRest.EidCode,Ergaz.Eepon,Ergaz.Eonoma,Ergaz.Eamk,Company.Lmemo,Ergaz.Eafm,Ypo.Ypar,Company.Yafm,Company.CkadEfor,Company.CergOrg,Company.CikaCode,Company.CikaPass"
        Sql = Sql & " From ((((KinsYper Inner Join Ergaz On KinsYper.Ccode=Ergaz.Ccode And KinsYper.Ecode=Ergaz.Ecode)"
        Sql = Sql & " Inner Join Kins On KinsYper.Ccode=Kins.Ccode And KinsYper.Ecode=Kins.Ecode And KinsYper.Yetos=Kins.Ketos And KinsYper.Ymonth=Kins.Kmonth) Inner Join Company On KinsYper.Ccode=Company.Ccode)"
        Sql = Sql & " Inner Join Ypo On Ypo.Ccode=Ergaz.Ccode And Ypo.Ycode=Ergaz.Eypo) Inner Join ErgRest On ErgRest.Ccode=KinsYper.Ccode And ErgRest.Ecode=KinsYper.Ecode"
        ' Only Kins rows with Kapod = 0 for the chosen branch, and only overtime rows with a from
        ' or to time, are included.
        Sql = Sql & " Where Kins.Kapod=0 And Ltrim(Yapo)+Ltrim(Yeos)<>'' And Kins.Kypo='" & Replace(Trim(Ycode.Text), "'", "''") & "'"
        Sql = Sql & " And KinsYper.Ccode='" & Replace(Trim(Ccode.Text), "'", "''") & "' And KinsYper.Yetos=" & Val(Etos.Text) & " And Ymonth=" & Val(Mon.Text)
        Sql = Sql & " And Yday>=" & Val(ApoDay.Text) & " And Yday<=" & Val(EosDay.Text)
        ' FixYperXML is only called from Tools_ButtonClick, after EntRst has been rebuilt there as
        ' a quoted IN list, e.g. ('A1','B2'). With no picked row in the list it stays empty and the
        ' range fields apply, as in InterYperor.
        If EntRst <> "" Then
            Sql = Sql & " And KinsYper.Ecode In " & EntRst
        Else
            ' And binds tighter than Or here, so the pattern counts only when it is not blank and
            ' not ten stars. From and to are always applied together.
            If Str2 <> "" Or Str3 <> "" Or Str4 <> "" And Str4 <> New String("*", 10) Then
                Sql = Sql & " And KinsYper.Ecode>='" & Replace(Trim(Str2), "'", "''") & "' And KinsYper.Ecode<='" & Replace(Trim(Str3), "'", "''") & "'"
                If Str4 <> "" And Str4 <> New String("*", 10) Then
                    Sql = Sql & " And KinsYper.Ecode Like '" & Replace(Trim(Str4), "'", "''") & "'"
                End If
            End If
        End If
        Sql = Sql & " Order By KinsYper.Ccode,KinsYper.Ecode,KinsYper.Yetos,KinsYper.Ymonth,KinsYper.Yday"
        RstXml.Open(Sql, MisCon, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockReadOnly)
        If RstXml.RecordCount > 0 Then
            ' Credentials and the digit at position 2 of Lmemo come from the first row, because
            ' every row shares the same company.
            Prodosia = True : IkaCode = RstXml.Fields(RstXml.Fields.Count - 2).Value : IkaPass = RstXml.Fields(RstXml.Fields.Count - 1).Value
            CodYeka = Val(Mid(RstXml.Fields(RstXml.Fields.Count - 8).Value, 2, 1)) : FlExtName = "C:\" & Trim(RstXml.Fields(0).Value) & ".xml"
            ' If GetFile returns False, the method jumps to cleanup without writing, and ScrStr is
            ' kept.
            If GetFile(Trim(RstXml.Fields(0).Value), "") = False Then GoTo EdwEnd1
            FileOpen(1, FlExtName, OpenMode.Output, OpenAccess.Write, OpenShare.LockWrite)
            ' The three characters before the declaration are the UTF-8 byte order mark.
            PrintLine(1, Chr(239) & Chr(187) & Chr(191) & "<?xml version=""1.0"" encoding=""utf-8""?>")
            PrintLine(1, "<Overtimes xmlns:xs=""http://www.w3.org/2001/XMLSchema"" xmlns=""http://www.yeka.gr/Overtime"">")
            RstXml.MoveFirst()
            PrintLine(1, "<Overtime xmlns="""">")
            PrintLine(1, "<f_aa_pararthmatos>" & Trim(RstXml.Fields(RstXml.Fields.Count - 6).Value) & "</f_aa_pararthmatos>")
            PrintLine(1, "<f_rel_protocol></f_rel_protocol>")
            PrintLine(1, "<f_rel_date></f_rel_date>")
            PrintLine(1, "<f_ypiresia_sepe>" & Trim(RstXml.Fields(RstXml.Fields.Count - 14).Value) & "</f_ypiresia_sepe>")
            PrintLine(1, "<f_ergodotikh_organwsh>" & ConvStrUtf(Trim(RstXml.Fields(RstXml.Fields.Count - 3).Value)) & "</f_ergodotikh_organwsh>")
            ' An activity code is taken from characters 1-2 and 4-5 of CkadEfor, e.g. "12.34"
            ' becomes "1234". The secondary codes below come from 13-14 with 16-17, and 25-26 with
            ' 28-29, and are written empty when blank.
            PrintLine(1, "<f_kad_kyria>" & Mid(RstXml.Fields(RstXml.Fields.Count - 4).Value, 1, 2) & Mid(RstXml.Fields(RstXml.Fields.Count - 4).Value, 4, 2) & "</f_kad_kyria>")
            If Trim(Mid(RstXml.Fields(RstXml.Fields.Count - 4).Value, 13, 2) & Mid(RstXml.Fields(RstXml.Fields.Count - 4).Value, 16, 2)) <> "" Then
                PrintLine(1, "<f_kad_deyt_1>" & Mid(RstXml.Fields(RstXml.Fields.Count - 4).Value, 13, 2) & Mid(RstXml.Fields(RstXml.Fields.Count - 4).Value, 16, 2) & "</f_kad_deyt_1>")
            Else
                PrintLine(1, "<f_kad_deyt_1/>")
            End If
            If Trim(Mid(RstXml.Fields(RstXml.Fields.Count - 4).Value, 25, 2) & Mid(RstXml.Fields(RstXml.Fields.Count - 4).Value, 28, 2)) <> "" Then
                PrintLine(1, "<f_kad_deyt_2>" & Mid(RstXml.Fields(RstXml.Fields.Count - 4).Value, 25, 2) & Mid(RstXml.Fields(RstXml.Fields.Count - 4).Value, 28, 2) & "</f_kad_deyt_2>")
            Else
                PrintLine(1, "<f_kad_deyt_2/>")
            End If
            PrintLine(1, "<f_kad_deyt_3/>")
            PrintLine(1, "<f_kad_deyt_4/>")
            PrintLine(1, "<f_kad_pararthmatos>" & Mid(RstXml.Fields(RstXml.Fields.Count - 15).Value, 1, 2) & Mid(RstXml.Fields(RstXml.Fields.Count - 15).Value, 4, 2) & "</f_kad_pararthmatos>")
            PrintLine(1, "<f_kallikratis_pararthmatos>" & Trim(RstXml.Fields(RstXml.Fields.Count - 16).Value) & "</f_kallikratis_pararthmatos>")
            PrintLine(1, "<f_comments/>")
            PrintLine(1, "<f_afm_proswpoy>" & Strings.Left(RstXml.Fields(RstXml.Fields.Count - 5).Value, 9) & "</f_afm_proswpoy>")
            PrintLine(1, "<Ergazomenoi>")
            Do Until RstXml.EOF
                PrintLine(1, "<OvertimeErgazomenosDate>")
                PrintLine(1, "<f_afm>" & Trim(Strings.Left(RstXml.Fields(RstXml.Fields.Count - 7).Value, 9)) & "</f_afm>")
                PrintLine(1, "<f_amka>" & Trim(RstXml.Fields(RstXml.Fields.Count - 9).Value) & "</f_amka>")
                PrintLine(1, "<f_eponymo>" & ConvStrUtf(Trim(RstXml.Fields(RstXml.Fields.Count - 11).Value)) & "</f_eponymo>")
                PrintLine(1, "<f_onoma>" & ConvStrUtf(Trim(RstXml.Fields(RstXml.Fields.Count - 10).Value)) & "</f_onoma>")
                ' Columns 4, 3 and 2 of KinsYper are joined as day/month/year and written as
                ' dd/MM/yyyy.
                PrintLine(1, "<f_date>" & Format(CDate(RstXml.Fields(4).Value & "/" & RstXml.Fields(3).Value & "/" & RstXml.Fields(2).Value), "dd/MM/yyyy") & "</f_date>")
                PrintLine(1, "<f_from>" & Trim(RstXml.Fields(6).Value) & "</f_from>")
                PrintLine(1, "<f_to>" & Trim(RstXml.Fields(7).Value) & "</f_to>")
                PrintLine(1, "<f_cancellation>0</f_cancellation>")
                PrintLine(1, "<f_step>" & RstXml.Fields(RstXml.Fields.Count - 12).Value & "</f_step>")
                ' Reason codes up to 7 are kept and larger ones become 9, then left-padded with
                ' zeros to 3 digits, e.g. 4 gives "004" and 12 gives "009".
                PrintLine(1, "<f_reason>" & New String("0", 3 - Len(IIf(RstXml.Fields(5).Value <= 7, CStr(RstXml.Fields(5).Value), "9"))) & IIf(RstXml.Fields(5).Value <= 7, CStr(RstXml.Fields(5).Value), "9") & "</f_reason>")
                ' CntDH counts the working days of the employee's schedule (Ores). Up to 5 is
                ' reported as a five-day week, and more as six.
                CntDH(RstXml.Fields(RstXml.Fields.Count - 13).Value, TotDays, Xronos, 0)
                If TotDays <= 5 Then
                    PrintLine(1, "<f_weekdates>5</f_weekdates>")
                Else
                    PrintLine(1, "<f_weekdates>6</f_weekdates>")
                End If
                PrintLine(1, "<f_asee/>")
                PrintLine(1, "</OvertimeErgazomenosDate>")
                RstXml.MoveNext()
            Loop
            If Prodosia = True Then
                PrintLine(1, "</Ergazomenoi>")
                PrintLine(1, "</Overtime>")
                PrintLine(1, "</Overtimes>")
                ' The file is closed before InterMazYEKA opens, so the dialog finds it complete.
                ' The second FileClose at cleanup then has no open file.
                FileClose(1) : ErrMess(43, "", "", 0)
                InterMazYEKA.ShowDialog()
            End If
        End If
        ' The pick list is cleared only after a normal run, so the next run falls back to the
        ' range fields.
        ScrStr = "" : GoTo EdwEnd1
EdwErr:
        ' After the message, execution falls through to cleanup, so the file and recordset are
        ' released on every path.
        MsgBox(Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
EdwEnd1:
        FileClose(1)
        If RstXml.State = ObjectStateEnum.adStateOpen Then RstXml.Close()
        RstXml = Nothing
        On Error GoTo 0
    End Sub
End Class
