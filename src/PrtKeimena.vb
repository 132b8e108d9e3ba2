' Lets the user set filters for document printing and then prints one document per matching
' company, or passes the chosen employees to a dialog. The filters are company, branch and
' employee ranges with wildcard masks, hire, leave and other date ranges, a year and month, and
' five free-text parameters. Leaving a code field looks up its description, and FixAll then
' enables or clears the fields that depend on it. F3 opens a search form, and Activated reads the
' pick back from shared Gcode slots. F6 opens a pick list through Lbscroll; PrtData and FindErgaz
' read its result in ScrStr by row position, with HasEpil saying whether it lists companies or
' employees. RstRslt and CompRslt are shared recordsets, so each handler must close RstRslt before
' another opens it.
Option Strict Off
Option Explicit On
Imports Microsoft.Office.Interop
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Partial Public Class PrtKeimena
	Inherits System.Windows.Forms.Form
	
    ''' <summary>
    ''' Shared SQL text buffer, rebuilt from scratch by Epilbut_Click, PrtData and FindErgaz before
    ''' each query.
    ''' </summary>
    Dim Sql As String
    ''' <summary>
    ''' Pick-list mode: 0 means no list, 1 means a company list and 2 means an employee list.
    ''' Epilbut_Click sets it, PrtData reads it and resets it to 0 after a run.
    ''' </summary>
    Dim HasEpil As Byte
    ''' <summary>
    ''' Single recordset reused by every lookup and by the inner employee query of PrtData. Each use
    ''' opens it and closes it before returning. FormClosing sets it to Nothing, and the Leave
    ''' handlers test for that.
    ''' </summary>
    Dim RstRslt As New ADODB.Recordset
    ''' <summary>
    ''' Outer company recordset in PrtData, kept separate so RstRslt can be opened and closed for
    ''' each company row while this one stays positioned.
    ''' </summary>
    Dim CompRslt As New ADODB.Recordset
    ''' <summary>
    ''' Last key handled by KeyDown. F3 means a search pick is waiting for Activated, and -1 means
    ''' that pick was consumed. 0 makes the next activation focus the first company field.
    ''' </summary>
    Dim KeyPr As Short
    ''' <summary>
    ''' Control count filled by CountCtrls in Load and passed to the Lbmodule field-navigation
    ''' calls.
    ''' </summary>
    Dim FldCnt As Short
    ''' <summary>
    ''' False while the SelKeim list is dropped down, so the Up and Down keys move inside the list
    ''' instead of between fields.
    ''' </summary>
    Dim KeysEnable As Boolean
    ''' <summary>
    ''' From, to and mask triples for company (C), branch (Y) and employee (E) codes, normalised by
    ''' FixOria to widths 10, 4 and 10 before they are put into SQL.
    ''' </summary>
    Dim C(2) As String
    Dim Y(2) As String
    Dim E(2) As String
    ''' <summary>
    ''' 1-based row counters that index into ScrStr. Element 0 counts company rows and element 1
    ''' counts employee rows within the current company.
    ''' </summary>
    Dim RowNo(1) As Integer

	Private Sub HmApasx_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles HmApasx.Enter
		Dim Index As Short = HmApasx.GetIndex(eventSender)

        ' Selecting the whole text on entry makes typing replace the old date instead of inserting
        ' into it.
        HmApasx.Item(Index).SelectionStart = 0
        HmApasx.Item(Index).SelectionLength = HmApasx.Item(Index).MaxLength

    End Sub

    Private Sub HmApasx_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles HmApasx.Leave
		Dim Index As Short = HmApasx.GetIndex(eventSender)
        Dim Tmpdate As String

        Tmpdate = Trim(HmApasx.Item(Index).Text)
        ' A blank field stays blank. A non-blank value that FixDate rejects is cleared, so only
        ' blank or accepted dates reach PrtData.
        If Tmpdate <> "" And Not FixDate(Tmpdate) Then Tmpdate = ""
        HmApasx.Item(Index).Text = Tmpdate

    End Sub

	
	Private Sub Etos_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Etos.Enter
		
        Etos.SelectionStart = 0
        Etos.SelectionLength = Etos.MaxLength

    End Sub

    Private Sub Etos_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Etos.Leave

        ' After FixNumTxt, a year shorter than four digits is replaced by the year of Sdate,
        ' except "0", which means no year filter. For example, "24" becomes Sdate's year.
        Call FixNumTxt(Etos, 0, False)
        If Len(Trim(Etos.Text)) < 4 And Trim(Etos.Text) <> "0" Then Etos.Text = CStr(Year(Sdate))

        ' A real year clears the five parameter fields.
        If Val(Etos.Text) <> 0 Then
            Parat(0).Text = ""
            Parat(1).Text = ""
            Parat(2).Text = ""
            Parat(3).Text = ""
            Parat(4).Text = ""
        End If

    End Sub
	
	Private Sub Mon_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Mon.Enter
		
        Mon.SelectionStart = 0
        Mon.SelectionLength = Mon.MaxLength

    End Sub

    Private Sub Mon_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Mon.Leave

        Call FixNumTxt(Mon, 0, False)
        ' A month of 0 or above 12 becomes Sdate's month, but only when the year is not "0". With
        ' year "0" the month may stay 0, which disables the KinsHmer filter.
        If Trim(Etos.Text) <> "0" And (Val(Mon.Text) = 0 Or Val(Mon.Text) > 12) Then Mon.Text = CStr(Month(Sdate))

    End Sub

    Private Sub Parat_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Parat.Leave
        Dim Index As Short = Parat.GetIndex(eventSender)

        ' Gcode(42) holds the code picked in KeimenaSrch. Activated calls this handler for
        ' Parat(0) after that search. The slot is emptied once read, so a later leave does not
        ' reload the five texts.
        If Index = 0 And Gcode(42) <> "" Then

            ' Loads the five stored text fields for the picked code. An unknown code clears all
            ' five.
            RstRslt.Open("Select K1,K2,K3,K4,K5 From Keimena Where Kcode='" & Replace(Trim(Gcode(42)), "'", "''") & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
            If RstRslt.RecordCount > 0 Then
                Parat(0).Text = RstRslt.Fields(0).Value
                Parat(1).Text = RstRslt.Fields(1).Value
                Parat(2).Text = RstRslt.Fields(2).Value
                Parat(3).Text = RstRslt.Fields(3).Value
                Parat(4).Text = RstRslt.Fields(4).Value
            Else
                Parat(0).Text = ""
                Parat(1).Text = ""
                Parat(2).Text = ""
                Parat(3).Text = ""
                Parat(4).Text = ""
            End If
            RstRslt.Close()
            Gcode(42) = ""

        End If

    End Sub

    Private Sub HmPros_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles HmPros.Enter
        Dim Index As Short = HmPros.GetIndex(eventSender)

        HmPros.Item(Index).SelectionStart = 0
        HmPros.Item(Index).SelectionLength = HmPros.Item(Index).MaxLength

    End Sub

    Private Sub HmPros_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles HmPros.Leave
        Dim Index As Short = HmPros.GetIndex(eventSender)
        Dim Tmpdate As String

        Tmpdate = Trim(HmPros.Item(Index).Text)
        If Tmpdate <> "" And Not FixDate(Tmpdate) Then Tmpdate = ""
        HmPros.Item(Index).Text = Tmpdate

    End Sub
	
	Private Sub HmApox_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles HmApox.Enter
		Dim Index As Short = HmApox.GetIndex(eventSender)
		
        HmApox.Item(Index).SelectionStart = 0
        HmApox.Item(Index).SelectionLength = HmApox.Item(Index).MaxLength

    End Sub

    Private Sub HmApox_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles HmApox.Leave
        Dim Index As Short = HmApox.GetIndex(eventSender)
        Dim Tmpdate As String

        Tmpdate = Trim(HmApox.Item(Index).Text)
        If Tmpdate <> "" And Not FixDate(Tmpdate) Then Tmpdate = ""
        HmApox.Item(Index).Text = Tmpdate

    End Sub
	
    Private Sub Cal_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Cal.Click
        Dim Index As Short = Cal.GetIndex(eventSender)

        ' Modal calendar; its chosen date comes back in Wdate.
        Lbcalendar.ShowDialog()

        ' Buttons 0 to 2 fill HmPros(0..2), 3 and 4 fill HmApox(0..1), and 5 and 6 fill
        ' HmApasx(0..1). Focus then moves to the next field in entry order.
        Select Case Index
            Case Is <= 2
                HmPros.Item(Index).Text = Wdate
                HmPros.Item(Index).Focus()
                If Index = 0 Then HmPros.Item(1).Focus()
                If Index = 1 Then HmApox.Item(0).Focus()
                ' After the last hire-range date, focus goes to the first employee field only when
                ' the single-company rule in FixAll has enabled it; otherwise it goes to the
                ' selection list.
                If Index = 2 Then If Ecode.Item(0).Enabled Then Ecode.Item(0).Focus() Else SelKeim.Focus()
            Case 3, 4
                HmApox.Item(Index - 3).Text = Wdate
                If Index = 3 Then HmApox.Item(1).Focus() Else HmApasx.Item(0).Focus()
            Case 5, 6
                HmApasx.Item(Index - 5).Text = Wdate
                If Index = 5 Then HmApasx.Item(1).Focus() Else Ccode.Item(0).Focus()
        End Select

    End Sub
	
	Private Sub Epilbut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Epilbut.Click
        Dim ScrX As Short
        Dim ScrY As Short
        Dim C As String

        ' A company list is offered when the company range is blank or spans more than one code.
        ' An employee list is offered when both ends name the same company. For example, "100" to
        ' "100" gives the employee list.
        If (Trim(Ccode(0).Text) = "" And Trim(Ccode(1).Text) = "") Or Ccode(0).Text <> Ccode(1).Text Then

            HasEpil = 1
            C = ""
            ' Companies are listed in Cepon order, the same order PrtData uses for its company
            ' rows, because ScrStr flags are matched to rows by position.
            RstRslt.Open("Select Cepon From Company Order By Cepon", MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
            If RstRslt.RecordCount > 0 Then
                RstRslt.MoveFirst()
                Do
                    ' Each entry ends in "|", so the list is a pipe-separated string such as
                    ' "A|B|".
                    C = C & Trim(RstRslt.Fields(0).Value) & "|"
                    RstRslt.MoveNext()
                Loop Until RstRslt.EOF
            End If
            RstRslt.Close()

            If C <> "" Then

                Lbscroll.MdiParent = Main
                Lbscroll.Show()
                ' Centres the list in the main window's client area. The flags it returns are read
                ' from ScrStr as one character per row, with "1" meaning chosen.
                ScrX = (MainClWid - Lbscroll.Width) / 2
                ScrY = (MainClHei - Lbscroll.Height) / 2
                Lbscroll.InitScroll(ScrX, ScrY, "Επιλογή Εταιρειών", C, True)
            End If

        Else

            HasEpil = 2
            C = ""
            ' Blanking the hire and leave ranges makes PrtData's date tests pass every row, so
            ' only the ScrStr flags decide which employees are printed.
            HmPros.Item(0).Text = ""
            HmPros.Item(1).Text = ""
            HmApox.Item(0).Text = ""
            HmApox.Item(1).Text = ""

            Y(0) = Ycode(0).Text
            Y(1) = Ycode(1).Text
            Y(2) = Ycode(2).Text
            FixOria(Y(0), Y(1), Y(2), 4)

            ' Employees of the single company within the branch range, with the extra filters
            ' below. Rows are ordered by Eepon, as in PrtData, so the list positions line up with
            ' its rows.
            Sql = "Select Ecode,Eepon,Eonoma From Ergaz Where EypalOrom<=2 And Ccode='" & Replace(Trim(Ccode(0).Text), "'", "''") & "' And " & _
                  "Eypo>='" & Replace(Y(0), "'", "''") & "' And Eypo<='" & Replace(Y(1), "'", "''") & "'"
            ' A mask of four "*" means no mask, so the LIKE clause is added only for a real
            ' pattern.
            If Y(2) <> New String("*", 4) Then Sql = Sql & " And Eypo Like '" & Replace(Trim(Y(2)), "'", "''") & "'"
            ' The KinsHmer filter applies only to selections 1 and 5, and only when both year and
            ' month are non-zero.
            If (SelKeim.SelectedIndex = 1 Or SelKeim.SelectedIndex = 5) And Trim(Etos.Text) <> "0" And Trim(Mon.Text) <> "0" Then Sql = Sql & " And Ecode In (Select Ecode From KinsHmer Where KinsHmer.Ccode=Ergaz.Ccode" & _
                  " And KinsHmer.Ecode=Ergaz.Ecode And Xetos=" & Val(Etos.Text) & _
                  " And Xmonth=" & Val(Mon.Text) & ")"
            ' When Energ is 1, keeps employees whose leave date is blank or falls in Sdate's month
            ' or later. For example, Sdate in March 2024 compares Left(Dapol,6) with "202403".
            If Energ = 1 Then Sql = Sql & " And Exists (Select Dapol From ErgDates Where ErgDates.Ccode=Ergaz.Ccode And ErgDates.Ecode=Ergaz.Ecode And (Rtrim(Dapol)='' Or Left(Dapol,6)>='" & Format(Sdate, "yyyyMM") & "')) "
            ' Selection 3 keeps employees with an employment period active on Sdate: hired on or
            ' before it and not left before it.
            If SelKeim.SelectedIndex = 3 Then Sql = Sql & " And Exists (Select Ccode From ErgDates Where ((Ltrim(Dapol)='' Or Dapol>='" & Format(Sdate, "yyyyMMdd") & "') And Dpros<='" & Format(Sdate, "yyyyMMdd") & "') And ErgDates.Ccode=Ergaz.Ccode And ErgDates.Ecode=Ergaz.Ecode)"
            If SelKeim.SelectedIndex = 5 Then Sql = Sql & " And (Eplhres=0 Or Efull=0)"
            Sql = Sql & " Order By Eepon"

            RstRslt.Open(Sql, MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
            If RstRslt.RecordCount > 0 Then
                RstRslt.MoveFirst()
                Do
                    C = C & Trim(RstRslt.Fields(0).Value) & " " & Trim(RstRslt.Fields(1).Value) & " " & Trim(RstRslt.Fields(2).Value) & "|"
                    RstRslt.MoveNext()
                Loop Until RstRslt.EOF
            End If
            RstRslt.Close()

            If C <> "" Then

                Lbscroll.MdiParent = Main
                Lbscroll.Show()
                ScrX = (MainClWid - Lbscroll.Width) / 2
                ScrY = (MainClHei - Lbscroll.Height) / 2
                Lbscroll.InitScroll(ScrX, ScrY, "Επιλογή Εργαζομένων", C, True)
            End If

        End If

        ' Activated only acts on F3 or 0, so setting F6 here stops the focus jump to the first
        ' company field when the form is reactivated after the list.
        KeyPr = System.Windows.Forms.Keys.F6

    End Sub
	
    Private Sub SelKeim_DropDown(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SelKeim.DropDown
        KeysEnable = False
    End Sub

    Private Sub SelKeim_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SelKeim.SelectedIndexChanged
        Dim Pos As Byte

        KeysEnable = True
        ' Toolbar item 3 shows only for the selections that Tools_ButtonClick's Case 3 handles (0
        ' and 2 to 6).
        Tools.Items(3).Visible = (SelKeim.SelectedIndex = 0 Or SelKeim.SelectedIndex = 2 Or SelKeim.SelectedIndex = 3 Or SelKeim.SelectedIndex = 4 Or SelKeim.SelectedIndex = 5 Or SelKeim.SelectedIndex = 6)
        Find(6).Enabled = (SelKeim.SelectedIndex = 0 Or SelKeim.SelectedIndex = 1 Or SelKeim.SelectedIndex = 2 Or SelKeim.SelectedIndex = 4 Or SelKeim.SelectedIndex = 5)
        For Pos = 0 To 4
            Parat(Pos).Text = ""
            ' Year and month are editable only for selections 1 and 5. Once disabled they are set
            ' to "0", which switches off the KinsHmer filter.
            Etos.Enabled = (SelKeim.SelectedIndex = 1 Or SelKeim.SelectedIndex = 5)
            Mon.Enabled = (SelKeim.SelectedIndex = 1 Or SelKeim.SelectedIndex = 5)
            Parat(Pos).Enabled = (SelKeim.SelectedIndex = 0 Or SelKeim.SelectedIndex = 1 Or SelKeim.SelectedIndex = 2 Or SelKeim.SelectedIndex = 4 Or SelKeim.SelectedIndex = 5)
        Next
        If Not Etos.Enabled Then Etos.Text = "0"
        If Not Mon.Enabled Then Mon.Text = "0"

    End Sub

    Private Sub Ycode_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ycode.TextChanged
        ' Any edit of a branch code discards the previous pick-list result.
        ScrStr = ""

    End Sub

    Private Sub Ycode_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ycode.Enter
        Dim Index As Short = Ycode.GetIndex(eventSender)

        ' Only the mask field (index 2) selects all text on entry; the from and to fields keep the
        ' caret.
        If Index = 2 Then
            Ycode.Item(2).SelectionStart = 0
            Ycode.Item(2).SelectionLength = Ycode.Item(2).MaxLength
        End If

    End Sub

    Private Sub Ecode_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ecode.Enter
        Dim Index As Short = Ecode.GetIndex(eventSender)

        If Index = 2 Then
            Ecode.Item(2).SelectionStart = 0
            Ecode.Item(2).SelectionLength = Ecode.Item(2).MaxLength
        End If

    End Sub

    Private Sub Ccode_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ccode.Leave

        ' FormClosing sets RstRslt to Nothing, so focus-leave events raised while the form closes
        ' stop here.
        If IsNothing(RstRslt) Then Exit Sub
        Dim Index As Short = Ccode.GetIndex(eventSender)
        Select Case Index
            Case 0, 1
                ' A blank code clears its description and leaves through Exit Sub, so FixAll is
                ' not run for that leave.
                If Trim(Ccode.Item(Index).Text) = "" Then
                    Cepon.Item(Index).Text = ""
                    Exit Sub
                End If
                RstRslt.Open("Select Cepon From Company Where Ccode='" & Replace(Trim(Ccode.Item(Index).Text), "'", "''") & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
                If RstRslt.RecordCount > 0 Then
                    Cepon.Item(Index).Text = RstRslt.Fields(0).Value
                Else
                    ' An unknown company code is blanked along with its description.
                    Ccode.Item(Index).Text = ""
                    Cepon.Item(Index).Text = ""
                End If
                RstRslt.Close()
            Case 2
                Ccode.Item(2).Text = Trim(Ccode.Item(2).Text)
                ' The mask is right-padded with "*" to ten characters. For example, "12" becomes
                ' "12********".
                Ccode.Item(2).Text = Ccode.Item(2).Text & New String("*", 10 - Len(Ccode.Item(2).Text))
        End Select
        FixAll()

    End Sub

    Private Sub Ycode_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ycode.Leave

        If IsNothing(RstRslt) Then Exit Sub
        Dim Index As Short = Ycode.GetIndex(eventSender)
        Select Case Index
            Case 0, 1
                If Trim(Ycode.Item(Index).Text) = "" Then
                    Yaddr.Item(Index).Text = ""
                    Exit Sub
                End If
                ' Branch codes are looked up within the first company code, since the same branch
                ' code can exist under different companies.
                RstRslt.Open("Select Yaddr From Ypo Where Ccode='" & Replace(Trim(Ccode.Item(0).Text), "'", "''") & "' And Ycode='" & Replace(Trim(Ycode.Item(Index).Text), "'", "''") & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
                If RstRslt.RecordCount > 0 Then
                    Yaddr.Item(Index).Text = RstRslt.Fields(0).Value
                Else
                    Ycode.Item(Index).Text = ""
                    Yaddr.Item(Index).Text = ""
                End If
                RstRslt.Close()
            Case 2
                Ycode.Item(2).Text = Trim(Ycode.Item(2).Text)
                Ycode.Item(2).Text = Ycode.Item(2).Text & New String("*", 10 - Len(Ycode.Item(2).Text))
        End Select
        FixAll()

    End Sub

    Private Sub Ecode_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ecode.Leave

        If IsNothing(RstRslt) Then Exit Sub
        Dim Index As Short = Ecode.GetIndex(eventSender)
        Select Case Index
            Case 0, 1
                If Trim(Ecode.Item(Index).Text) = "" Then
                    Eepon.Item(Index).Text = ""
                    Exit Sub
                End If
                RstRslt.Open("Select Eepon,Eonoma From Ergaz Where Ccode='" & Replace(Trim(Ccode.Item(0).Text), "'", "''") & "' And Ecode='" & Replace(Trim(Ecode.Item(Index).Text), "'", "''") & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
                If RstRslt.RecordCount > 0 Then
                    ' Shows Eepon and Eonoma joined by a space.
                    Eepon.Item(Index).Text = Trim(RstRslt.Fields(0).Value) & " " & Trim(RstRslt.Fields(1).Value)
                Else
                    Ecode.Item(Index).Text = ""
                    Eepon.Item(Index).Text = ""
                End If
                RstRslt.Close()
            Case 2
                Ecode.Item(2).Text = Trim(Ecode.Item(2).Text)
                Ecode.Item(2).Text = Ecode.Item(2).Text & New String("*", 10 - Len(Ecode.Item(2).Text))
        End Select
        FixAll()

    End Sub

    Private Sub PrtKeimena_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' Sets the shared CompSel flag, which Load clears, and drops both recordsets.
        CompSel = True
        RstRslt = Nothing
        CompRslt = Nothing

    End Sub
	
	Private Sub Exodos()
		
		Call Me.Close()
		
	End Sub

    Private Sub Find_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Find.Click
        Dim Index As Short

        ' The index is the fifth character of the control name; for example, "Find3" gives 3, so
        ' only single-digit suffixes work. After focusing the matching field, the handler sends F3
        ' through KeyDown to open that field's search form.
        Index = CShort(Mid(eventSender.name, 5, 1))
        If Index <= 1 Then Ccode.Item(Index).Focus()
        If Index = 2 Or Index = 3 Then Ycode.Item(Index - 2).Focus()
        If Index = 4 Or Index = 5 Then Ecode.Item(Index - 4).Focus()
        If Index = 6 Then Parat.Item(Index - 6).Focus()
        PrtKeimena_KeyDown(Me, New System.Windows.Forms.KeyEventArgs(System.Windows.Forms.Keys.F3))

    End Sub
	
	Private Sub PrtKeimena_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
		Dim Index As Short
        Dim Caller As String
		
        If Me.WindowState = System.Windows.Forms.FormWindowState.Minimized Then Exit Sub

        If KeyPr = System.Windows.Forms.Keys.F3 Then

            ' ActiveControl is still the field that had focus when F3 was pressed, so its name
            ' prefix shows which search form returned.
            Caller = Microsoft.VisualBasic.Left(Me.ActiveControl.Name, 5)
            Select Case Caller
                Case "Ccode"
                    Index = Ccode.GetIndex(Me.ActiveControl)
                    If Trim(Gcode(0)) <> "" Then
                        Ccode.Item(Index).Text = Trim(Gcode(0))
                        Call Ccode_Leave(Ccode.Item(Index), New System.EventArgs())
                        If Index = 0 Then
                            Ccode.Item(1).Focus()
                        Else
                            Ccode.Item(2).Focus()
                        End If
                    End If
                Case "Ycode"
                    Index = Ycode.GetIndex(Me.ActiveControl)
                    ' Gcode(5) holds the company code in characters 1 to 10 and the branch code in
                    ' 11 to 14. The pick is used only if it belongs to the company in Ccode(0).
                    ' For example, "100" padded to 10 followed by "0001" gives branch "0001".
                    If Trim(Microsoft.VisualBasic.Left(Gcode(5), 10)) = Trim(Ccode.Item(0).Text) Then
                        Ycode.Item(Index).Text = Trim(Mid(Gcode(5), 11, 4))
                        Call Ycode_Leave(Ycode.Item(Index), New System.EventArgs())
                        If Index = 0 Then
                            Ycode.Item(1).Focus()
                        Else
                            Ycode.Item(2).Focus()
                        End If
                    End If
                Case "Ecode"
                    Index = Ecode.GetIndex(Me.ActiveControl)
                    ' Gcode(11) uses the same layout with a 10-character employee code from
                    ' position 11. It is the layout Tools_ButtonClick writes for the dialogs.
                    If Trim(Microsoft.VisualBasic.Left(Gcode(11), 10)) = Trim(Ccode.Item(0).Text) Then
                        Ecode.Item(Index).Text = Trim(Mid(Gcode(11), 11, 10))
                        Call Ecode_Leave(Ecode.Item(Index), New System.EventArgs())
                        If Index = 0 Then
                            Ecode.Item(1).Focus()
                        Else
                            Ecode.Item(2).Focus()
                        End If
                    End If
                Case "Parat"
                    ' The picked text code is passed through Gcode(42), which Parat_Leave reads
                    ' and clears.
                    Call Parat_Leave(Parat.Item(0), New System.EventArgs())
            End Select
            KeyPr = -1 ' The pick is taken once, not again at a later activation.

        End If

        ' Right after Load, or after a key that left KeyPr at 0 such as Enter or F10, activation
        ' focuses the first company field.
        If KeyPr = 0 Then Ccode.Item(0).Focus()

    End Sub

    Private Sub ForAll_Click(ByVal sender As Object, ByVal e As EventArgs)
        Dim ActiveCntrl As Control

        ActiveCntrl = DirectCast(sender, Control)
        ' Clicking any control other than a Find control or a button brings this child form to the
        ' front.
        If Microsoft.VisualBasic.Left(sender.Name, 4) <> "Find" And Not TypeOf (sender) Is Button Then Activate()
    End Sub

    Private Sub Frm_Click(sender As Object, e As EventArgs) Handles Me.Click
        Activate()
    End Sub

    Private Sub PrtKeimena_Load(eventSender As System.Object, eventArgs As System.EventArgs) Handles MyBase.Load
        Dim controlList As New List(Of Control)
        Dim currentControl As Control
        Dim aCntl As Control

        ' GetNextControl walks the tab order from the form, collecting every control so the click
        ' handler can be attached to each.
        currentControl = Me.GetNextControl(Me, True)
        controlList.Add(currentControl)
        Do While Not currentControl Is Nothing
            currentControl = Me.GetNextControl(currentControl, True)
            If Not currentControl Is Nothing Then
                controlList.Add(currentControl)
            End If
        Loop

        For Each aCntl In controlList
            AddHandler aCntl.Click, AddressOf ForAll_Click
        Next

        ' Position is given in twips and converted to pixels.
        Me.Top = VB6.TwipsToPixelsY(150)
        Me.Left = VB6.TwipsToPixelsX(160)

        KeysEnable = True
        KeyPr = 0
        CompSel = False
        HasEpil = 0
        Call LoadPrtImages(Me, 5, ImgLst, Tools)
        Tools.Items(3).Visible = False
        Call FixColors(Me)
        Call CountCtrls(Me, FldCnt)
        ' Masks start as all "*". PrtData and FindErgaz compare against the all-"*" string to
        ' decide whether to add a LIKE clause.
        Ycode.Item(2).Text = New String("*", Ycode.Item(2).MaxLength)
        Ecode.Item(2).Text = New String("*", Ecode.Item(2).MaxLength)
        Ccode.Item(2).Text = New String("*", Ccode.Item(2).MaxLength)
        Antigrafa.Text = "1"

        ' A preselected company fills both ends of the range. Running the lookups then lets FixAll
        ' enable the branch and employee fields.
        If Scomp <> "" Then
            Ccode.Item(0).Text = Scomp
            Ccode_Leave(Ccode.Item(0), New System.EventArgs())
            Ccode.Item(1).Text = Scomp
            Ccode_Leave(Ccode.Item(1), New System.EventArgs())
        End If

        ' "0" for year and month means no period filter.
        Etos.Text = "0"
        Mon.Text = "0"
        FixAll()
    End Sub

    Private Sub PrtKeimena_KeyDown(ByVal eventSender As Object, ByVal eventArgs As KeyEventArgs) Handles MyBase.KeyDown

        Dim KeyCode As Short = eventArgs.KeyCode
        ' The modifier bits sit above the key code, so dividing KeyData by &H10000 gives 0 only
        ' when no Shift, Ctrl or Alt is held. For example, Shift+F3 gives 1, and the shortcuts
        ' below are skipped.
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        If Shift = 0 Then

            Select Case KeyCode

                Case System.Windows.Forms.Keys.Return
                    eventArgs.Handled = True
                    ' Enter always moves to the next field, like Down, even while the selection
                    ' list is open.
                    Lbmodule.KeyDown(Me, FldCnt, Me.ActiveControl.TabIndex, True)
                    KeyCode = 0

                Case System.Windows.Forms.Keys.Up
                    If KeysEnable Then
                        eventArgs.Handled = True
                        Lbmodule.KeyUp(Me, FldCnt, Me.ActiveControl.TabIndex, True)
                        KeyCode = 0
                    End If

                Case System.Windows.Forms.Keys.Down
                    If KeysEnable Then
                        eventArgs.Handled = True
                        Lbmodule.KeyDown(Me, FldCnt, Me.ActiveControl.TabIndex, True)
                        KeyCode = 0
                    End If


                Case System.Windows.Forms.Keys.Escape
                    eventArgs.Handled = True
                    Call Exodos()

                ' Opens the search form for the focused field. KeyPr stays F3, so Activated reads
                ' the pick when this form regains focus.
                Case System.Windows.Forms.Keys.F3
                    eventArgs.Handled = True
                    If Microsoft.VisualBasic.Left(Me.ActiveControl.Name, 5) = "Ccode" Then
                        LbCompSrch.MdiParent = Main
                        LbCompSrch.Show()
                    End If
                    If Microsoft.VisualBasic.Left(Me.ActiveControl.Name, 5) = "Ycode" Then
                        If Ycode.GetIndex(Me.ActiveControl) <= 1 Then
                            YpoSrch.MdiParent = Main
                            YpoSrch.Show()
                        End If
                    End If
                    If Microsoft.VisualBasic.Left(Me.ActiveControl.Name, 5) = "Ecode" Then
                        If Ecode.GetIndex(Me.ActiveControl) <= 1 Then
                            ErgSrch.MdiParent = Main
                            ErgSrch.Show()
                        End If
                    End If
                    If Microsoft.VisualBasic.Left(Me.ActiveControl.Name, 5) = "Parat" Then
                        If Parat.GetIndex(Me.ActiveControl) = 0 Then
                            KeimenaSrch.MdiParent = Main
                            KeimenaSrch.Show()
                        End If
                    End If

                Case System.Windows.Forms.Keys.F6
                    eventArgs.Handled = True
                    Call Epilbut_Click(Epilbut, New System.EventArgs())

                ' PopSelected 1 is the preview path; PrtData turns it into EntShow = True.
                Case System.Windows.Forms.Keys.F10
                    eventArgs.Handled = True
                    PopSelected = 1
                    PrtData()
                    KeyCode = 0

            End Select

        End If

        ' Handled navigation and F10 set KeyCode to 0, so KeyPr becomes 0. F3, F6 and Escape keep
        ' their codes for Activated.
        KeyPr = KeyCode

    End Sub
	
	Private Sub Tools_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button1.Click, Button2.Click, Button3.Click, Button4.Click, Button5.Click
        Dim Button As ToolStripItem = eventSender

        ' The parameter texts are copied before any button runs so the dialogs under Case 3 can
        ' read them. The first four get a trailing space here; PrtData copies them again without
        ' one.
        EntPar(0) = Trim(Parat.Item(0).Text) & " "
        EntPar(1) = Trim(Parat.Item(1).Text) & " "
        EntPar(2) = Trim(Parat.Item(2).Text) & " "
        EntPar(3) = Trim(Parat.Item(3).Text) & " "
        EntPar(4) = Trim(Parat.Item(4).Text)
        ' Button positions: 0 to 2 are output choices, 3 opens a selection-specific dialog, and 4
        ' closes the form.
        Select Case Button.Owner.Items.IndexOf(Button)
            Case 0, 1, 2
                ' Button 2 asks for PDF or email. Picks 1 and 2 become 3 and 4, which PrtData
                ' reads as PDF, with 4 also meaning email. For example, choosing email gives 4, so
                ' EntPdf is True and EntEmail is 1. Choosing exit (3) or closing the pop-up (0)
                ' cancels.
                PopSelected = Button.Owner.Items.IndexOf(Button) + 1
                If PopSelected = 3 Then
                    PopStr = "Αρχείο Pdf|Αποστολή Email|Εξοδος|"
                    LbPopUp.ShowDialog()
                    If PopSelected = 3 Or PopSelected = 0 Then Exit Sub
                    PopSelected += 2
                End If
                Call PrtData()
            Case 3
                ' Every selection except 5 needs exactly one employee: both ends equal and not
                ' blank.
                If (Trim(Ecode.Item(0).Text) <> Trim(Ecode.Item(1).Text) Or Trim(Ecode.Item(0).Text) = "") And SelKeim.SelectedIndex <> 5 Then
                    ErrMess(94, "", "", 0)
                Else
                    ' Company and employee codes are each padded to 10 characters, giving the
                    ' 20-character layout that Activated also reads from Gcode(11).
                    If SelKeim.SelectedIndex <> 5 Then Gcode(11) = Ccode.Item(0).Text & New String(" ", 10 - Len(Ccode.Item(0).Text)) & Ecode.Item(0).Text & New String(" ", 10 - Len(Ecode.Item(0).Text))
                    Select Case SelKeim.SelectedIndex
                        Case 0
                            InterOrismXr.ShowDialog()
                        Case 2
                            InterOikApox.ShowDialog()
                        Case 3
                            InterAnagPros.ShowDialog()
                        Case 4
                            ' The pop-up choice stays in PopSelected for InterKatag to read.
                            PopStr = "Καταγγελία με Προειδοποίηση|Καταγγελία Χωρις Προειδοποίηση|Εξοδος|"
                            LbPopUp.ShowDialog()
                            If PopSelected = 3 Or PopSelected = 0 Then Exit Sub
                            InterKatag.ShowDialog()
                        Case 5
                            ' Selection 5 passes only the company. FindErgaz then fills EntRst
                            ' with the chosen employees' codes for InterAnagMer.
                            Gcode(11) = Ccode.Item(0).Text & New String(" ", 10 - Len(Ccode.Item(0).Text))
                            Call FindErgaz()
                            EntDates(0) = HmPros.Item(2).Text
                            InterAnagMer.ShowDialog()
                        Case 6
                            InterOikApox.ShowDialog()
                    End Select
                End If
            Case 4
                Exodos()
        End Select

    End Sub
	
	Private Sub FixAll()
		
		' Branch, employee and their search buttons are enabled only when one non-blank company is
		' both the start and the end of the range.
		Ycode.Item(0).Enabled = (Trim(Ccode.Item(0).Text) <> "" And Trim(Ccode.Item(0).Text) = Trim(Ccode.Item(1).Text))
		Ycode.Item(1).Enabled = Ycode.Item(0).Enabled
		Ycode.Item(2).Enabled = Ycode.Item(0).Enabled
		Ecode.Item(0).Enabled = Ycode.Item(0).Enabled
		Ecode.Item(1).Enabled = Ycode.Item(0).Enabled
		Ecode.Item(2).Enabled = Ycode.Item(0).Enabled
		Find.Item(2).Enabled = Ycode.Item(0).Enabled
		Find.Item(3).Enabled = Ycode.Item(0).Enabled
		Find.Item(4).Enabled = Ycode.Item(0).Enabled
		Find.Item(5).Enabled = Ycode.Item(0).Enabled
		' With no company, or with a pick-list result present, the branch and employee fields are
		' reset: codes and descriptions blank, masks all "*".
		If Trim(Ccode.Item(0).Text) = "" Or ScrStr <> "" Then
			Ycode.Item(0).Text = ""
			Ycode.Item(1).Text = ""
			Ycode.Item(2).Text = New String("*", Ycode.Item(2).MaxLength)
			Yaddr.Item(0).Text = ""
			Yaddr.Item(1).Text = ""
			Ecode.Item(0).Text = ""
			Ecode.Item(1).Text = ""
			Ecode.Item(2).Text = New String("*", Ecode.Item(2).MaxLength)
			Eepon.Item(0).Text = ""
			Eepon.Item(1).Text = ""
		End If
		
	End Sub
	
	Private Sub Antigrafa_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Antigrafa.Leave
		
		' A blank or zero copy count becomes 1.
		If Val(Antigrafa.Text) = 0 Then Antigrafa.Text = "1"
		
	End Sub
	
	
    Private Sub PrtData()
        Dim Entypo() As Entypa
        Dim PrDates(1) As String
        Dim ApDates(1) As String


        ' Nothing is printed until a document type is chosen.
        If SelKeim.SelectedIndex = -1 Then Exit Sub

        ' Errors other than number 364 show a message. Resume Next then continues after the
        ' failing statement, so one failure does not stop the company loop.
        On Error GoTo ErrHand
        KeyPr = 0

        ' Turns dd/mm/yyyy into yyyymmdd so dates compare as strings. For example, "05/03/2024"
        ' becomes "20240305", and an empty field trims to "".
        PrDates(0) = Trim(Mid(HmPros.Item(0).Text, 7, 4) & Mid(HmPros.Item(0).Text, 4, 2) & Mid(HmPros.Item(0).Text, 1, 2))
        PrDates(1) = Trim(Mid(HmPros.Item(1).Text, 7, 4) & Mid(HmPros.Item(1).Text, 4, 2) & Mid(HmPros.Item(1).Text, 1, 2))
        ' For selection 3, a full hire range must contain Sdate; otherwise the run stops with a
        ' message.
        If PrDates(0) <> "" And PrDates(1) <> "" And Not (PrDates(0) <= Format(Sdate, "yyyyMMdd") And PrDates(1) >= Format(Sdate, "yyyyMMdd")) And SelKeim.SelectedIndex = 3 Then
            ErrMess(49, "", "", 0)
            Exit Sub
        End If
        ApDates(0) = Trim(Mid(HmApox.Item(0).Text, 7, 4) & Mid(HmApox.Item(0).Text, 4, 2) & Mid(HmApox.Item(0).Text, 1, 2))
        ApDates(1) = Trim(Mid(HmApox.Item(1).Text, 7, 4) & Mid(HmApox.Item(1).Text, 4, 2) & Mid(HmApox.Item(1).Text, 1, 2))

        ' Setting any hire or leave date empties the pick-list result held in ScrStr.
        If PrDates(0) <> "" Or PrDates(1) <> "" Or ApDates(0) <> "" Or ApDates(1) <> "" Then ScrStr = ""

        Y(0) = Ycode.Item(0).Text
        Y(1) = Ycode.Item(1).Text
        Y(2) = Ycode.Item(2).Text
        FixOria(Y(0), Y(1), Y(2), 4)
        E(0) = Ecode.Item(0).Text
        E(1) = Ecode.Item(1).Text
        E(2) = Ecode.Item(2).Text
        FixOria(E(0), E(1), E(2), 10)
        C(0) = Ccode.Item(0).Text
        C(1) = Ccode.Item(1).Text
        C(2) = Ccode.Item(2).Text
        FixOria(C(0), C(1), C(2), 10)

        EntPdf = (PopSelected >= 3)
        EntEmail = 0
        If PopSelected = 4 Then EntEmail = 1
        ' Dates are passed as ddMMyyyy. For example, "05/03/2024" becomes "05032024".
        EntDates(0) = Microsoft.VisualBasic.Left(HmPros.Item(2).Text, 2) & Mid(HmPros.Item(2).Text, 4, 2) & Microsoft.VisualBasic.Right(HmPros.Item(2).Text, 4)
        EntDates(2) = Microsoft.VisualBasic.Left(HmApasx.Item(0).Text, 2) & Mid(HmApasx.Item(0).Text, 4, 2) & Microsoft.VisualBasic.Right(HmApasx.Item(0).Text, 4)
        EntDates(3) = Microsoft.VisualBasic.Left(HmApasx.Item(1).Text, 2) & Mid(HmApasx.Item(1).Text, 4, 2) & Microsoft.VisualBasic.Right(HmApasx.Item(1).Text, 4)
        ' Companies come from the range and optional mask in Cepon order, the order the company
        ' pick list used.
        Sql = "Select Ccode From Company Where Ccode>='" & Replace(Trim(C(0)), "'", "''") & "' And Ccode<='" & Replace(Trim(C(1)), "'", "''") & "'"
        If C(2) <> New String("*", 10) Then Sql = Sql & " And Ccode Like '" & Replace(Trim(C(2)), "'", "''") & "'"
        Sql = Sql & " Order By Cepon"
        CompRslt.Open(Sql, MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
        If CompRslt.RecordCount > 0 Then
            ' One slot per company row. Entypo(RowNo(0)-1) keeps each shown form referenced while
            ' the loop continues.
            ReDim Entypo(CompRslt.RecordCount - 1)
            CompRslt.MoveFirst()
            RowNo(0) = 1
            Do
                ' In company-list mode, a row is used only if its flag at the same position in
                ' ScrStr is "1"; in any other mode every row is used.
                If (HasEpil = 1 And Mid(ScrStr, RowNo(0), 1) = "1") Or HasEpil <> 1 Then

                    EntRst = ""
                    ' The two subqueries return the hire and leave dates of the employment period
                    ' active on Sdate. They are Null when no such period exists.
                    Sql = "Select Ecode,(Select Dpros From ErgDates Where ErgDates.Ccode=Ergaz.Ccode And ErgDates.Ecode=Ergaz.Ecode And ((Ltrim(Dapol)='' Or Dapol>='" & Format(Sdate, "yyyyMMdd") & "') And Dpros<='" & Format(Sdate, "yyyyMMdd") & "')) As Pros,(Select Dapol From ErgDates Where ErgDates.Ccode=Ergaz.Ccode And ErgDates.Ecode=Ergaz.Ecode And ((Ltrim(Dapol)='' Or Dapol>='" & Format(Sdate, "yyyyMMdd") & "') And Dpros<='" & Format(Sdate, "yyyyMMdd") & "')) As Apol From Ergaz Where Ergaz.EypalOrom<=2 And Ccode='" & Trim(CompRslt.Fields(0).Value) & "' And Ecode>='" & Replace(E(0), "'", "''") & "' And Ecode<='" & Replace(E(1), "'", "''") & "' And Eypo>='" & Replace(Y(0), "'", "''") & "' And Eypo<='" & Replace(Y(1), "'", "''") & "'"
                    If Energ = 1 Then Sql = Sql & " And Exists (Select Dapol From ErgDates Where ErgDates.Ccode=Ergaz.Ccode And ErgDates.Ecode=Ergaz.Ecode And (Rtrim(Dapol)='' Or Left(Dapol,6)>='" & Format(Sdate, "yyyyMM") & "')) "
                    If E(2) <> New String("*", 10) Then Sql = Sql & " And Ecode Like '" & Replace(Trim(E(2)), "'", "''") & "'"
                    If Y(2) <> New String("*", 4) Then Sql = Sql & " And Eypo Like '" & Replace(Trim(Y(2)), "'", "''") & "'"
                    If (SelKeim.SelectedIndex = 1 Or SelKeim.SelectedIndex = 5) And Val(Etos.Text) <> "0" And Val(Mon.Text) <> "0" Then Sql = Sql & " And Ecode In (Select Ecode From KinsHmer Where KinsHmer.Ccode=Ergaz.Ccode And KinsHmer.Ecode=Ergaz.Ecode And Xetos=" & Val(Etos.Text) & " And Xmonth=" & Val(Mon.Text) & ")"
                    If SelKeim.SelectedIndex = 3 Then Sql = Sql & " And Exists (Select Ccode From ErgDates Where ((Ltrim(Dapol)='' Or Dapol>='" & Format(Sdate, "yyyyMMdd") & "') And Dpros<='" & Format(Sdate, "yyyyMMdd") & "') And ErgDates.Ccode=Ergaz.Ccode And ErgDates.Ecode=Ergaz.Ecode)"
                    If SelKeim.SelectedIndex = 5 Then Sql = Sql & " And (Eplhres=0 Or Efull=0)"
                    Sql = Sql & " Order By Ergaz.Eepon"
                    RstRslt.Open(Sql, MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
                    If RstRslt.RecordCount > 0 Then
                        RstRslt.MoveFirst()
                        RowNo(1) = 1
                        Do
                            ' A row passes if it is flagged (in employee-list mode) and if each
                            ' date test passes. And binds tighter than Or here. A date test passes
                            ' when both bounds are set and the date is Null or within them, or
                            ' when both bounds are blank. A single filled bound fails every row.
                            ' For example, a range "20240101"–"20241231" accepts Pros "20240315".
                            If ((Mid(ScrStr, RowNo(1), 1) = "1" And HasEpil = 2) Or HasEpil <> 2) And _
                               ((IsDBNull(RstRslt.Fields(1).Value) Or (RstRslt.Fields(1).Value >= PrDates(0) And RstRslt.Fields(1).Value <= PrDates(1))) And PrDates(0) <> "" And PrDates(1) <> "" Or ((PrDates(0) = "" And PrDates(1) = ""))) And _
                               ((IsDBNull(RstRslt.Fields(2).Value) Or (RstRslt.Fields(2).Value >= ApDates(0) And RstRslt.Fields(2).Value <= ApDates(1))) And ApDates(0) <> "" And ApDates(1) <> "" Or ((ApDates(0) = "" And ApDates(1) = ""))) Then
                                ' Codes are right-padded to 10 characters, building a fixed-width
                                ' list. For example, "E12" becomes "E12" followed by seven spaces.
                                EntRst = EntRst & RstRslt.Fields(0).Value & New String(" ", 10 - Len(RstRslt.Fields(0).Value))
                            End If
                            RstRslt.MoveNext()
                            RowNo(1) += 1
                        Loop Until RstRslt.EOF
                    End If
                    RstRslt.Close()

                    ' The company code is padded to 10 characters the same way, for EntRec.
                    EntRec = CompRslt.Fields(0).Value & New String(" ", 10 - Len(CompRslt.Fields(0).Value))
                    If EntRst <> "" Then
                        If SelKeim.SelectedIndex <> 6 Then
                            Lbprog.EntYpo = Y(0) & Y(1) & Y(2)
                            ' Document number is the selection plus 20, except selection 5 gives
                            ' 28 and 7 gives 46. Selection 6 goes to PrtOikApox instead.
                            EntSel = SelKeim.SelectedIndex + 20
                            If SelKeim.SelectedIndex = 5 Then EntSel = EntSel + 3
                            If SelKeim.SelectedIndex = 7 Then EntSel = 46
                            EntAnt = Val(Antigrafa.Text)
                            ' The preview is shown only when PopSelected is 1.
                            EntShow = (PopSelected = 1)
                            EntProst(0) = 0
                            EntProst(1) = 0
                            EntEtos(0) = Val(Etos.Text)
                            EntApo = Val(Mon.Text)
                            EntEos = 0
                            EntAnal = False
                            EntChgPg = False
                            EntPar(0) = Trim(Parat.Item(0).Text)
                            EntPar(1) = Trim(Parat.Item(1).Text)
                            EntPar(2) = Trim(Parat.Item(2).Text)
                            EntPar(3) = Trim(Parat.Item(3).Text)
                            EntPar(4) = Trim(Parat.Item(4).Text)
                            ' One Entypa form per company. DoEvents lets pending messages run
                            ' before the loop overwrites the shared Ent* values for the next
                            ' company.
                            Entypo(RowNo(0) - 1) = New Entypa
                            Entypo(RowNo(0) - 1).MdiParent = Main
                            Entypo(RowNo(0) - 1).Show()
                            System.Windows.Forms.Application.DoEvents()
                        Else
                            Call PrtOikApox(EntRec, EntRst)
                        End If
                    End If
                End If
                CompRslt.MoveNext()
                RowNo(0) += 1
            Loop Until CompRslt.EOF
        End If
        CompRslt.Close()
        ' Clearing the pick result and its mode makes the next run use all rows unless a new list
        ' is taken.
        ScrStr = ""
        HasEpil = 0
        On Error GoTo 0

        Exit Sub
ErrHand:
        If Err.Number <> 364 Then MsgBox(Err.Number & " " & Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ !!!")
        Resume Next

    End Sub

    ''' <summary>
    ''' Builds EntRst, the fixed-width list of employee codes for the company in Ccode(0), using the
    ''' same filters as PrtData. This version has no date-range tests and applies the year/month
    ''' filter whenever both are non-zero. FixOria normalises C here, but C is not used in the
    ''' query.
    ''' </summary>
    Private Sub FindErgaz()

        Y(0) = Ycode.Item(0).Text
        Y(1) = Ycode.Item(1).Text
        Y(2) = Ycode.Item(2).Text
        FixOria(Y(0), Y(1), Y(2), 4)
        E(0) = Ecode.Item(0).Text
        E(1) = Ecode.Item(1).Text
        E(2) = Ecode.Item(2).Text
        FixOria(E(0), E(1), E(2), 10)
        C(0) = Ccode.Item(0).Text
        C(1) = Ccode.Item(1).Text
        C(2) = Ccode.Item(2).Text
        FixOria(C(0), C(1), C(2), 10)
        EntRst = ""
        Sql = "Select Ecode From Ergaz Where Ergaz.EypalOrom<=2 And Ccode='" & Replace(Trim(Ccode.Item(0).Text), "'", "''") & "' And Ecode>='" & Replace(E(0), "'", "''") & "' And Ecode<='" & Replace(E(1), "'", "''") & "' And Eypo>='" & Replace(Y(0), "'", "''") & "' And Eypo<='" & Replace(Y(1), "'", "''") & "'"
        If Energ = 1 Then Sql = Sql & " And Exists (Select Dapol From ErgDates Where ErgDates.Ccode=Ergaz.Ccode And ErgDates.Ecode=Ergaz.Ecode And (Rtrim(Dapol)='' Or Left(Dapol,6)>='" & Format(Sdate, "yyyyMM") & "')) "
        If E(2) <> New String("*", 10) Then Sql = Sql & " And Ecode Like '" & Replace(Trim(E(2)), "'", "''") & "'"
        If Y(2) <> New String("*", 4) Then Sql = Sql & " And Eypo Like '" & Replace(Trim(Y(2)), "'", "''") & "'"
        If Trim(Etos.Text) <> "0" And Trim(Mon.Text) <> "0" Then Sql = Sql & " And Ecode In (Select Ecode From KinsHmer Where KinsHmer.Ccode=Ergaz.Ccode" & _
                  " And KinsHmer.Ecode=Ergaz.Ecode And Xetos=" & Val(Etos.Text) & _
                  " And Xmonth=" & Val(Mon.Text) & ")"
        If SelKeim.SelectedIndex = 3 Then Sql = Sql & " And Exists (Select Ccode From ErgDates Where ((Ltrim(Dapol)='' Or Dapol>='" & Format(Sdate, "yyyyMMdd") & "') And Dpros<='" & Format(Sdate, "yyyyMMdd") & "') And ErgDates.Ccode=Ergaz.Ccode And ErgDates.Ecode=Ergaz.Ecode)"
        If SelKeim.SelectedIndex = 5 Then Sql = Sql & " And (Eplhres=0 Or Efull=0)"
        Sql = Sql & " Order By Ergaz.Eepon"
        RstRslt.Open(Sql, MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
        If RstRslt.RecordCount > 0 Then
            RstRslt.MoveFirst()
            RowNo(1) = 1
            Do
                ' A row is kept if it is flagged "1" in employee-list mode, or if there is no
                ' pick-list result at all.
                If (Mid(ScrStr, RowNo(1), 1) = "1" And HasEpil = 2) Or ScrStr = "" Then EntRst = EntRst & RstRslt.Fields(0).Value & New String(" ", 10 - Len(RstRslt.Fields(0).Value))
                RstRslt.MoveNext()
                RowNo(1) += 1
            Loop Until RstRslt.EOF
        End If
        RstRslt.Close()

    End Sub

End Class
