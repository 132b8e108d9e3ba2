' Collects a company code range, a ten-character pattern, a year and month, period check boxes and
' a TrapCod value, then produces a listing grouped by company and Etrap, either as a printed
' report (TrapSel 0) or as text files built from a stored layout (TrapSel 1). The field handlers
' resolve codes against the Company and Codes tables. F3 opens a search window, and the Activated
' handler reads the pick back from Gcode, using Keypr to know that F3 was pressed. PrtData builds
' one query over Kins joined to Company, Ergaz and Ypo and passes its recordset to PrtTrap or
' WrtTrap. Both walk the rows in the query's sort order and find group changes by comparing each
' row with the previous one. PrtOne, WrtLin and ReadData share that one cursor: each steps back to
' read the row just finished and must leave the position where the caller expects it.
Option Strict Off
Option Explicit On
Imports ADODB
Imports Microsoft.VisualBasic.Compatibility


Public Class PrtTrapApod
    Inherits System.Windows.Forms.Form
	''' <summary>
	''' Last key code stored by the KeyDown handler, or 0, -1 or F4 as set elsewhere; the Activated
	''' handler reads it to tell a return from an F3 search window (F3) from a plain reactivation
	''' (0, which refocuses the first range field).
	''' </summary>
	Dim Keypr As Short
    ''' <summary>
    ''' Field count filled by CountCtrls at load and passed to the Lbmodule navigation calls.
    ''' </summary>
    Dim FldCnt As Short
    ''' <summary>
    ''' Gates Up and Down arrow navigation; it is set True at load.
    ''' </summary>
    Dim KeysEnable As Boolean
	''' <summary>
	''' Selecting the whole of Ccode(2) on entry lets typing replace the asterisk-padded default
	''' instead of inserting into it.
	''' </summary>
	Private Sub Ccode_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ccode.Enter
		Dim Index As Short = Ccode.GetIndex(eventSender)
        If Index = 2 Then
            Ccode(2).SelectionStart = 0
            Ccode(2).SelectionLength = Ccode(2).MaxLength
        End If
	End Sub
	''' <summary>
	''' Index 0 and 1 are the two ends of the company code range, each showing its Cepon beside it;
	''' index 2 is the ten-character pattern.
	''' </summary>
	Private Sub Ccode_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ccode.Leave
		Dim Index As Short = Ccode.GetIndex(eventSender)
		Dim Rst As New ADODB.Recordset
		Select Case Index
			Case 0, 1
                ' An empty code clears the name and skips the query, so a range end may be left
                ' open.
                If Trim(Ccode(Index).Text) = "" Then
                    Cepon(Index).Text = ""
                    Exit Sub
                End If
                ' Quotes are doubled before the code goes into the SQL literal, so a code like O'K
                ' is searched as typed.
                Rst.Open("Select Cepon From Company Where Ccode='" & Replace(Trim(Ccode(Index).Text), "'", "''") & "'", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
				If Rst.RecordCount > 0 Then
					Cepon(Index).Text = Rst.Fields(0).Value
				Else
					' An unknown code is wiped together with its name, so the field does not keep
					' a code that has no Company row.
					Ccode(Index).Text = ""
					Cepon(Index).Text = ""
				End If
                Rst.Close()
            Case 2
                Ccode(2).Text = Trim(Ccode(2).Text)
                ' Pads the trimmed pattern with asterisks to ten characters, e.g. "AB" becomes
                ' "AB********"; PrtData treats ten asterisks as no pattern filter.
                Ccode(2).Text = Ccode(2).Text & New String("*", 10 - Len(Ccode(2).Text))
        End Select
		Rst = Nothing
	End Sub
	
	Private Sub PrtTrapApod_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
		' CompSel is set False at load and True here, so it reads False while this form is open.
		CompSel = True
	End Sub
	Private Sub Exodos()
		Me.Close()
	End Sub
	Private Sub Find_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Find.Click
		' The button index is the fifth character of its name, e.g. Find1 gives 1; 0 and 1 focus a
		' range field, anything higher focuses TrapCod.
		Dim Index As Short = CShort(Mid(eventSender.name, 5, 1))
        If Index <= 1 Then
            Ccode(Index).Focus()
        Else
            TrapCod.Focus()
        End If
        ' Focus is moved first so the simulated F3 opens the search window that matches the
        ' focused field; the F3 also leaves Keypr at F3 for the Activated handler.
        PrtTrapApod_KeyDown(Me, New System.Windows.Forms.KeyEventArgs(System.Windows.Forms.Keys.F3))
	End Sub
	''' <summary>
	''' When the form regains focus after an F3 search window, copies the pick back (Gcode(0) for a
	''' company field, Gcode(1) for TrapCod), resolves it as the field's Leave handler would and
	''' moves focus on.
	''' </summary>
	Private Sub PrtTrapApod_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
		Dim Index As Short
		If Me.WindowState = System.Windows.Forms.FormWindowState.Minimized Then Exit Sub
        If Keypr = System.Windows.Forms.Keys.F3 Then
            If Microsoft.VisualBasic.Left(Me.ActiveControl.Name, 5) = "Ccode" Then
                Index = Ccode.GetIndex(Me.ActiveControl)
                If Trim(Gcode(0)) <> "" Then
                    Ccode(Index).Text = Trim(Gcode(0))
                    ' Calling the Leave handler directly turns the picked code into its Cepon, or
                    ' clears it if no Company row matches.
                    Ccode_Leave(Ccode(Index), New System.EventArgs())
                End If
                If Index = 0 Then
                    Ccode(1).Focus()
                Else
                    Ccode(2).Focus()
                End If
            End If
            If Me.ActiveControl.Name = "TrapCod" Then
                If Trim(Gcode(1)) <> "" Then
                    TrapCod.Text = Trim(Gcode(1))
                End If
                LoadTrap()
                Pperiod(0).Focus()
            End If
            Keypr = -1 ' The pick is taken once, not again at a later activation.
		End If
        ' Keypr is 0 after load and after the keys that KeyDown zeroes (Enter, arrows, F10), so in
        ' those cases reactivation focuses the first range field.
        If Keypr = 0 Then Ccode(0).Focus()
	End Sub
    Private Sub ForAll_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Clicking any control that is neither a Find... control nor a Button activates this form.
        If Not Microsoft.VisualBasic.Left(sender.Name, 4) = "Find" And Not TypeOf sender Is Button Then Me.Activate()
    End Sub
    Private Sub Frm_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Click
        Me.Activate()  ''Sto label kai pano στην phgh klikarei sto activate tou form

    End Sub

    ''' <summary>
    ''' The GetNextControl walk follows tab order into nested controls, so every control gets the
    ''' ForAll_Click handler without being listed.
    ''' </summary>
    Private Sub PrtTrapApod_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim controlList As New List(Of Control)

        Dim control As Control = GetNextControl(Me, True)
        controlList.Add(control)
        While (Not control Is Nothing)
            control = GetNextControl(control, True)
            If Not control Is Nothing Then
                controlList.Add(control)
            End If
        End While
        For Each ctl As Control In controlList
            AddHandler ctl.Click, AddressOf ForAll_Click
        Next

        'Initialize form
        Me.Top = VB6.TwipsToPixelsY(150)
        Me.Left = VB6.TwipsToPixelsX(160)
        Keypr = 0
        CompSel = False
        KeysEnable = True
        ' Toolbar item 1 is hidden; Tools_ButtonClick acts only on positions 0 and 2.
        Tools.Items(1).Visible = False
        ' TrapSel selects the mode (1 writes layout files, 0 prints) and the toolbar images follow
        ' it.
        If TrapSel = 1 Then
            LoadPrtImages(Me, 1, ImgLst, Tools)
        Else
            LoadPrtImages(Me, 0, ImgLst, Tools)
        End If

        ' The Kypo grouping box is read by the printed report and by PrtData's sort, so it is
        ' shown only when TrapSel is 0.
        PerYpo.Visible = If(TrapSel = 0, True, False)
        FixColors(Me)
        CountCtrls(Me, FldCnt)
        ' The pattern starts as all asterisks, which PrtData reads as no pattern filter.
        Ccode(2).Text = New String("*", Ccode(2).MaxLength)
        Etos.Text = Year(Sdate)
        Mon.Text = Month(Sdate)
        ' With Scomp set, both range ends become that company and are resolved, which also makes
        ' EpilBut list that company's Ergaz rows.
        If Scomp <> "" Then
            Ccode(0).Text = Scomp
            Ccode_Leave(Ccode(0), New System.EventArgs())
            Ccode(1).Text = Scomp
            Ccode_Leave(Ccode(1), New System.EventArgs())
        End If
        ' ScrStr holds the ticks from the last Lbscroll selection; clearing it means no row
        ' selection until EpilBut is used again.
        ScrStr = ""
    End Sub

    Private Sub PrtTrapApod_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        ' Dividing KeyData by &H10000 leaves only the modifier bits, so only keys pressed without
        ' Shift, Ctrl or Alt are handled here.
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        If Shift = 0 Then
            Select Case KeyCode
                Case System.Windows.Forms.Keys.Enter
                    eventArgs.Handled = True
                    ' Enter acts like Down, moving to the next field by tab index through
                    ' Lbmodule.
                    Lbmodule.KeyDown(Me, FldCnt, Me.ActiveControl.TabIndex, True)
                    KeyCode = 0
                Case System.Windows.Forms.Keys.Up
                    eventArgs.Handled = True
                    If KeysEnable Then
                        Lbmodule.KeyUp(Me, FldCnt, Me.ActiveControl.TabIndex, True)
                        KeyCode = 0
                    End If
                Case System.Windows.Forms.Keys.Down
                    eventArgs.Handled = True
                    If KeysEnable Then
                        Lbmodule.KeyDown(Me, FldCnt, Me.ActiveControl.TabIndex, True)
                        KeyCode = 0
                    End If
                Case System.Windows.Forms.Keys.Escape
                    eventArgs.Handled = True
                    Exodos()
                ' F3 on range field 0 or 1 opens the company search; on TrapCod it opens the code
                ' search with CodeSelected 9, the group LoadTrap reads with the "09" prefix.
                Case System.Windows.Forms.Keys.F3
                    eventArgs.Handled = True
                    If Microsoft.VisualBasic.Left(Me.ActiveControl.Name, 5) = "Ccode" Then
                        If Ccode.GetIndex(Me.ActiveControl) <= 1 Then
                            LbCompSrch.MdiParent = Main
                            LbCompSrch.Show()
                        End If
                    End If
                    If Me.ActiveControl.Name = "TrapCod" Then
                        CodeSelected = 9
                        LbCodesSrch.MdiParent = Main
                        LbCodesSrch.Show()
                    End If
                Case System.Windows.Forms.Keys.F10
                    eventArgs.Handled = True
                    PrtData()
                    KeyCode = 0
            End Select
        End If
        ' Handled navigation keys and F10 store 0, so Activated refocuses the first field; F3 and
        ' Escape are stored as they are.
        Keypr = KeyCode
    End Sub
	Private Sub Mon_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Mon.Enter
        Mon.SelectionStart = 0
		Mon.SelectionLength = Mon.MaxLength
	End Sub
	Private Sub Mon_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Mon.Leave
        FixNumTxt(Mon, 0, False)
		' After FixNumTxt cleans the text, a month of 0 or above 12 (e.g. 13) falls back to the
		' month of Sdate.
		If Val(Mon.Text) = 0 Or Val(Mon.Text) > 12 Then Mon.Text = Month(Sdate)
	End Sub
	Private Sub Etos_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Etos.Enter
        Etos.SelectionStart = 0
		Etos.SelectionLength = Etos.MaxLength
	End Sub
	Private Sub Etos_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Etos.Leave
		FixNumTxt(Etos, 0, False)
        ' A year shorter than four characters, e.g. 24, falls back to the year of Sdate.
        If Len(Trim(Etos.Text)) < 4 Then Etos.Text = Year(Sdate)
	End Sub
	Private Sub Tools_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button1.Click, Button2.Click, Button3.Click
        Dim Button As ToolStripItem = eventSender
        ' The action depends on the item's position in its ToolStrip: 0 prints and 2 closes.
        Select Case Button.Owner.Items.IndexOf(Button)
            Case 0
                PrtData()
            Case 2
                Exodos()
        End Select
	End Sub
	''' <summary>
	''' Asks which amount to report, turns the EpilBut ticks, period boxes and filter fields into
	''' one Kins query, and passes the recordset to PrtTrap or WrtTrap; errors jump to PrtTrapErr.
	''' </summary>
	Private Sub PrtData()
		Dim XTra2 As String
        Dim Rslt As New ADODB.Recordset
		Dim Where As String
		Dim Oyp As String
		Dim I As Integer
        Dim PrtLine As New Lbprint
		Dim RstRslt As New ADODB.Recordset
        Dim Traps, Comps, Ypos As String
		Dim K As Byte
		Dim Spocod, Eypo, Ecomp, Etrap, Erg As String
		' Subtotal slots for up to 100 distinct EtrapYpo values, shared by ReadData, WrtLin and
		' WrtYpo through the ByRef chain.
		Dim TrapCods(99) As String
		Dim Esum, Tsum As Integer
		Dim SypoPlhr(99) As Integer
		Dim Recno As Object
		Dim Dolin, DoDolines As Boolean
		Dim MaxLen, WrtCount, WrtErgCount, AaErg As Integer
		Dim Kcur As Byte
		Dim PrtKin As Lbprog.Kinrec

        PrtKin.Initialize()

        On Error GoTo PrtTrapErr
        Keypr = 0
        Comps = Ccode(0).Text
        Traps = Ccode(1).Text
        Ypos = Ccode(2).Text

        ' FixOria receives the raw range and pattern, with width 10, before they are used in the
        ' query.
        LbEktyp.FixOria(Comps, Traps, Ypos, 10)

        ' The popup's position becomes PopSelected: 1 is the first entry, 2 to 5 the four numbered
        ' entries and 6 the last; 0 and 6 both end with no output.
        PopStr = "Εξόφληση|Προκαταβολή 1|Προκαταβολή 2|Προκαταβολή 3|Προκαταβολή 4|Εξοδος|"
        LbPopUp.ShowDialog()
        If PopSelected = 6 Or PopSelected = 0 Then Exit Sub

        If ScrStr <> "" Then
            Where = "("
            ' Mirrors EpilBut: a company list when the range spans several companies or is empty,
            ' otherwise the Ergaz rows of that one company that have Kins rows for the chosen
            ' month.
            If Ccode(0).Text <> Ccode(1).Text Or Ccode(0).Text = "" Then
                Rslt.Open("Select Ccode From Company Order By Cepon", MisCon, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockReadOnly)
                If Rslt.RecordCount > 0 Then
                    Rslt.MoveFirst()

                    I = 1
                    Do
                        If Mid(ScrStr, I, 1) = "1" Then
                            Where &= "Ergaz.Ccode='" & Replace(Rslt.Fields(0).Value & "", "'", "''") & "' Or "
                        End If
                        Rslt.MoveNext()
                        I = I + 1
                    Loop Until Rslt.EOF
                End If
                Rslt.Close()
            Else
                ''Epilekto Ergazomenous olwn twn yposkatasthmatwn
                Rslt.Open("Select Ecode From Ergaz Where Ccode='" & Replace(Comps, "'", "''") & "' And Ecode In (Select Ecode From Kins Where Kins.Ccode=Ergaz.Ccode And Kins.Ecode=Ergaz.Ecode And Ketos=" & CStr(Val(Etos.Text)) & " And Kmonth=" & CStr(Val(Trim(Mon.Text))) & ") Order By Eepon,Ecode", MisCon, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockReadOnly)
                If Rslt.RecordCount > 0 Then
                    Rslt.MoveFirst()
                    I = 1
                    Do
                        If Mid(ScrStr, I, 1) = "1" Then
							Where = Where & "Ergaz.Ecode='" & Replace(Rslt.Fields(0).Value & "", "'", "''") & "' Or "
						End If
						Rslt.MoveNext()
						I = I + 1
					Loop Until Rslt.EOF
				End If
                Rslt.Close()
            End If
			' Each term ends in " Or " (four characters), which is cut before the bracket closes,
			' e.g. "(Ergaz.Ccode='A' Or " becomes "(Ergaz.Ccode='A')"; with nothing ticked only
			' "(" is left and no clause is added.
			If Len(Where) > 3 Then
				Where = Microsoft.VisualBasic.Left(Where, Len(Where) - 4) & ")"
			Else
				Where = ""
			End If
		End If
		' Builds an In list from the nine period boxes, using each box's index as the Kapod value;
		' box 1 also adds 10, so ticking boxes 0 and 1 gives "(0,1,10)".
		Oyp = "("
		K = 0
		Do 
            If Pperiod(K).CheckState = System.Windows.Forms.CheckState.Checked Then
                Oyp = Oyp & CStr(K) & ","
            End If
			K = K + 1
		Loop Until K > 8
        If Pperiod(1).CheckState = System.Windows.Forms.CheckState.Checked Then
            Oyp = Oyp & "10,"
        End If
        Oyp = Microsoft.VisualBasic.Left(Oyp, Len(Oyp) - 1) & ")"
        ' With no box ticked, "(" loses its only character and becomes ")", and the report is
        ' abandoned.
        If Oyp = ")" Then
            On Error GoTo 0
            Exit Sub
        End If
        Ecomp = ""
        Etrap = ""
        Eypo = ""
        Erg = ""
        Spocod = ""
        Esum = 0
        Tsum = 0
		' PrtTrap, PrtOne, WrtLin and WrtTrap read columns by offset from the end: Count-1 is
		' Trap, -2 EtrapYpo, -3 EtrapLog, -4 Etrap, -5 EonomPat, -6 Eonoma, -7 Eepon, -8 Cepon, -9
		' Etaft, -10 Eafm, -11 ClogTrap, -12 Ckrypt, -13 Yaddr and -14 Kypo. Adding or moving a
		' column shifts every one of them.
		XTra2 = "Select Kins.Ccode,Kins.Ecode,Kins.Ketos,Kins.Kmonth,Kins.Kapod,Kins.Kypo,Ypo.Yaddr,Company.Ckrypt,Company.ClogTrap,Ergaz.Eafm,Ergaz.Etaft,Company.Cepon,Ergaz.Eepon,Ergaz.Eonoma,Ergaz.EonomPat,Ergaz.Etrap,Ergaz.EtrapLog,Ergaz.EtrapYpo,(Select Cline From Codes Where Codes.Ccode='09' + Ergaz.Etrap) As Trap From ((Kins Inner Join Company On Kins.Ccode=Company.Ccode) Inner Join Ergaz On (Kins.Ccode=Ergaz.Ccode And Kins.Ecode=Ergaz.Ecode)) Inner Join Ypo On Kins.Ccode=Ypo.Ccode And Kins.Kypo=Ypo.Ycode  Where Ltrim(Ergaz.Etrap)<>'' And Kins.Ketos=" & CStr(Val(Etos.Text)) & " And Kins.Kmonth=" & CStr(Val(Mon.Text)) & " And Kins.Kapod In" & Oyp
        ' For the numbered entries only rows with a nonzero matching column are kept; PopSelected
        ' 3, for example, filters on Kins.Kprokat2, while the sums later read array index
        ' PopSelected-2, here 1.
        If PopSelected > 1 Then
            XTra2 &= " And Kins.Kprokat" & CStr(PopSelected - 1) & "<>0"
        End If
        ' The range is applied as a closed Ccode interval between the two range fields, and a
        ' pattern other than ten asterisks adds a Like test.
        If Comps <> "" Or Traps <> "" Or (Ypos <> "" And Ypos <> StrDup(10, "*")) Then
            XTra2 &= " And Kins.Ccode>='" & Replace(Trim(Comps), "'", "''") & "' And Kins.Ccode<='" & Replace(Trim(Traps), "'", "''") & "'"
            If Ypos <> "" And Ypos <> StrDup(10, "*") Then
                XTra2 &= " And Kins.Ccode Like '" & Replace(Trim(Ypos), "'", "''") & "'"
            End If
        End If
        If Where <> "" Then
            XTra2 &= " And " & Where
        End If
        If Trim(TrapCod.Text) <> "" Then
            XTra2 &= " And Etrap='" & Replace(Trim(TrapCod.Text), "'", "''") & "'"
        End If
        ' The grouping depends on this order: rows of one company and Etrap (and Kypo when PerYpo
        ' is ticked) must be adjacent, and each Ergaz row's Kins rows must be together, because
        ' PrtTrap and WrtTrap compare each row only with the previous one.
        If PerYpo.CheckState = System.Windows.Forms.CheckState.Checked Then
            XTra2 &= " Order By Kins.Ccode,Kins.Kypo,Ergaz.Etrap,Ergaz.Eepon,Ergaz.Ecode"
        Else
            XTra2 &= " Order By Kins.Ccode,Ergaz.Etrap,Ergaz.Eepon,Ergaz.Ecode"
        End If
		Rslt.Open(XTra2, MisCon, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockReadOnly)
		If Rslt.RecordCount > 0 Then
            ' In print mode the Lbprint window is opened before any line is written into it.
            If TrapSel = 0 Then
                PrtLine.MdiParent = Main
                PrtLine.Show()
                PrtLine.InitTitles("LbCompDt  ErgDt", "Εταιρεία  Εργ/μενος")
            End If
            Rslt.MoveFirst()
            If TrapSel = 0 Then
                PrtTrap(Ecomp, Rslt, Etrap, Eypo, Dolin, PrtLine, Erg, Esum, PrtKin, Tsum)
            Else
                WrtTrap(Ecomp, Rslt, Etrap, Erg, RstRslt, TrapCods, SypoPlhr, Recno, DoDolines, Tsum, WrtCount, WrtErgCount, Kcur, PrtKin, Esum, MaxLen, AaErg)
            End If
        Else
            ErrMess(18, "", "", 0)
        End If

        GoTo PrtEnd

PrtTrapErr:
        ' Error 71 is the disk-not-ready error: Retry uses Resume to run the failing statement
        ' again, and Cancel falls through to the cleanup.
        If Err.Number = 71 Then
            If MsgBox("Το Drive δεν είναι έτοιμο.", MsgBoxStyle.RetryCancel Or MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ") = MsgBoxResult.Retry Then
                Resume
            End If
        Else
            MsgBox(Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
        End If
        ' In file mode output file number 1 may still be open when the error hit, so it is closed
        ' here.
        If TrapSel = 1 Then FileClose(1)
PrtEnd:
		Rslt.Close()
		Rslt = Nothing
		RstRslt = Nothing
		On Error GoTo 0
	End Sub
	''' <summary>
	''' Prints in one pass over the sorted rows: a header line per company and Etrap group (and per
	''' Kypo when PerYpo is ticked), one line per Ergaz code through PrtOne and a total line per
	''' group, then sets the titles and shows the pages. Ocomp, Otrap, Oypo and Oerg hold the
	''' previous row's keys; they start empty, so the first row opens a group without flushing
	''' anything.
	''' </summary>
	Private Sub PrtTrap(ByRef Ocomp As String, ByRef RstRslt As Recordset, ByRef Otrap As String, ByRef Oypo As String, ByRef Dolin As Boolean, ByRef Prt As Lbprint, ByRef Oerg As String, ByRef Esum As Integer, ByRef PrtKin As Lbprog.Kinrec, ByRef Tsum As Integer)
        Dim Outp As String
		Dim I As Byte
        Do
            ' The Kypo test only counts while PerYpo is ticked: Checked is 1 and Unchecked is 0,
            ' so the And is zero when the box is clear.
            If (Ocomp <> RstRslt.Fields(0).Value Or Otrap <> RstRslt.Fields(RstRslt.Fields.Count - 4).Value) Or (Oypo <> RstRslt.Fields(RstRslt.Fields.Count - 14).Value And PerYpo.CheckState) Then
                ' Except on the first group, the finished group's last Ergaz line and its total
                ' are flushed before the new header.
                If Ocomp <> "" Then
                    Dolin = True
                    PrtOne(RstRslt, Tsum, Dolin, Esum, Prt)
                End If
                ' The header text is Cepon, then the Codes(9) slice of the Trap column, then Yaddr
                ' when grouping by Kypo; it is padded to 95 characters before the marker "1^".
                Outp = RstRslt.Fields(RstRslt.Fields.Count - 8).Value & " - " & Trim(Mid(RstRslt.Fields(RstRslt.Fields.Count - 1).Value, Codes(9).FldStart(0), Codes(9).FldLen(0))) & IIf(PerYpo.CheckState = System.Windows.Forms.CheckState.Checked, " - (Υποκ.:" & RstRslt.Fields(RstRslt.Fields.Count - 13).Value & ")", "")
                Outp &= New String(" ", 95 - Len(Outp))
                Prt.PutLine(Outp & "1^   ", RstRslt.Fields(0).Value)

                Ocomp = RstRslt.Fields(0).Value
                Otrap = RstRslt.Fields(RstRslt.Fields.Count - 4).Value
                Oypo = RstRslt.Fields(RstRslt.Fields.Count - 14).Value
                ' Setting Oerg to the current row here keeps the check below from flushing an
                ' Ergaz line at the start of a new group.
                Oerg = RstRslt.Fields(1).Value
            End If
            ' A different Ergaz code inside the same group closes the previous one's line without
            ' a group total.
            If (Oerg <> RstRslt.Fields(1).Value) And (Oerg <> "") Then
                Dolin = False
                PrtOne(RstRslt, Tsum, Dolin, Esum, Prt)
            End If

            Oerg = RstRslt.Fields(1).Value
            GetKin(PrtKin, RstRslt)
            ' Esum collects the chosen amount over the Kins rows of one Ergaz code: Splhr for the
            ' first popup entry, Kprokat(PopSelected-2) for the numbered ones.
            Select Case PopSelected
                Case 1
                    Esum += PrtKin.Splhr
                Case 2 To 5
                    Esum += PrtKin.Kprokat(PopSelected - 2)
            End Select
            RstRslt.MoveNext()
        Loop Until RstRslt.EOF
        ' At EOF the last Ergaz line and the last group total are still pending, so they are
        ' flushed here.
        Dolin = True
        PrtOne(RstRslt, Tsum, Dolin, Esum, Prt)
        ' Builds the title suffix from the ticked period boxes, e.g. boxes 0 and 2 give "
        ' (TA-ΔΧ)"; PrtData has already returned when no box is ticked, so there is a trailing
        ' dash to cut.
        Outp = " ("
        For I = 0 To 8
            If Pperiod(I).CheckState = System.Windows.Forms.CheckState.Checked Then
                Select Case I
                    Case 0
                        Outp &= "TA"
                    Case 1
                        Outp &= "ΔΠ"
                    Case 2
                        Outp &= "ΔΧ"
                    Case 3
                        Outp &= "ΕA"
                    Case 4
                        Outp &= "ΑAΔ"
                    Case 5
                        Outp &= "ΑAΠ"
                    Case 6
                        Outp &= "ΑΛ"
                    Case 7
                        Outp &= "ΜΛΑ"
                    Case 8
                        Outp &= "AΝ"
                End Select
                Outp &= "-"
            End If
        Next I
        Outp = Microsoft.VisualBasic.Left(Outp, Len(Outp) - 1) & ")"
        Prt.FixTitles("Τραπεζική Κατάσταση Αποδοχών " & Mon.Text & "/" & Etos.Text & Outp, 0, False)
        Prt.FixTitles("Εταιρεία/Τράπεζα                                                                              |", 1, True)
        Prt.FixTitles("Λογαριασμός                 |  Πληρωτέο|Επώνυμο                       |Ονομα          |Πατρώνυμο      |", 2, True)
        Prt.Initprint(103, 3, 0, 0, True, True, False, "", "Contoso Ltd", "")
        Prt.PictPages()
	End Sub
    ''' <summary>
    ''' Writes one Ergaz line from Esum and, when Dolin is True, also the group total from Tsum.
    ''' Callers reach it with the cursor already past that Ergaz code's last row, so it steps back
    ''' one row (or to the last row at EOF) to read the names, then steps forward at the end,
    ''' leaving the caller's position as it was.
    ''' </summary>
    Private Sub PrtOne(ByRef RstRslt As Recordset, ByRef Tsum As Integer, ByRef Dolin As Boolean, ByRef Esum As Integer, ByRef Prt As Lbprint)
        Dim Outp As String
        If RstRslt.EOF Then
            RstRslt.MoveLast()
        Else
            RstRslt.MovePrevious()
        End If
        ' Esum is in hundredths: 123456 prints as 1,234.56 (with the locale's separators). More
        ' than ten characters become ten asterisks; otherwise the value is right-aligned in ten.
        Outp = Format(Esum / 100, "###,##0.00")
        If Len(Outp) > 10 Then Outp = New String("*", 10)
        Outp = New String(" ", 10 - Len(Outp)) & Outp
        ' Layout: EtrapLog in 29 columns, the amount in 10, a space, then Eepon in 31, Eonoma in
        ' 16 and EonomPat in 16.
        Outp = RstRslt.Fields(RstRslt.Fields.Count - 3).Value & New String(" ", 29 - Len(CStr(RstRslt.Fields(RstRslt.Fields.Count - 3).Value))) & Outp & " "
        Outp = Outp & RstRslt.Fields(RstRslt.Fields.Count - 7).Value & New String(" ", 31 - Len(CStr(RstRslt.Fields(RstRslt.Fields.Count - 7).Value)))
        Outp = Outp & RstRslt.Fields(RstRslt.Fields.Count - 6).Value & New String(" ", 16 - Len(CStr(RstRslt.Fields(RstRslt.Fields.Count - 6).Value)))
        Outp = Outp & RstRslt.Fields(RstRslt.Fields.Count - 5).Value & New String(" ", 16 - Len(CStr(RstRslt.Fields(RstRslt.Fields.Count - 5).Value)))
        ' The group total grows by each Ergaz amount and is reset only after its total line is
        ' printed.
        Tsum = Tsum + Esum
        If Not Dolin Then
            ' The second argument is two 47-column halves: Ccode padded to 47, then Ccode and
            ' Ecode each padded to 10 and the rest filled with spaces up to 47.
            Prt.PutLine(Outp & "2    ", RstRslt.Fields(0).Value & New String(" ", 47 - Len(RstRslt.Fields(0).Value)) & RstRslt.Fields(0).Value & New String(" ", 10 - Len(RstRslt.Fields(0).Value)) & RstRslt.Fields(1).Value & New String(" ", 10 - Len(RstRslt.Fields(1).Value)) & New String(" ", 47 - Len(RstRslt.Fields(0).Value & New String(" ", 10 - Len(RstRslt.Fields(0).Value)) & RstRslt.Fields(1).Value & New String(" ", 10 - Len(RstRslt.Fields(1).Value)))))
        Else
            ' A closing line gets the marker "2^", followed by a "2#" total line whose amount sits
            ' under the amount column after 29 spaces.
            Prt.PutLine(Outp & "2^   ", RstRslt.Fields(0).Value & New String(" ", 47 - Len(RstRslt.Fields(0).Value)) & RstRslt.Fields(0).Value & New String(" ", 10 - Len(RstRslt.Fields(0).Value)) & RstRslt.Fields(1).Value & New String(" ", 10 - Len(RstRslt.Fields(1).Value)) & New String(" ", 47 - Len(RstRslt.Fields(0).Value & New String(" ", 10 - Len(RstRslt.Fields(0).Value)) & RstRslt.Fields(1).Value & New String(" ", 10 - Len(RstRslt.Fields(1).Value)))))
            Outp = Format(Tsum / 100, "###,##0.00")
            If Len(Outp) > 10 Then Outp = New String("*", 10)
            Outp = New String(" ", 10 - Len(Outp)) & Outp
            Outp = New String(" ", 29) & Outp & New String(" ", 64)
            Prt.PutLine(Outp & "2#   ", "")
            Tsum = 0
        End If
        ' Esum is cleared for the next Ergaz code, and MoveNext undoes the step back taken above.
        Esum = 0
        RstRslt.MoveNext()
    End Sub
    ''' <summary>
    ''' Loads the Kins row under the cursor into Prtkin through LoadKinKin and CalcKinSums, keyed by
    ''' the first five query columns. It then lowers Splhr by each KepidAxia whose KepEidos is 1 and
    ''' by KepidT; e.g. Splhr 100000 with one flagged KepidAxia of 5000 and KepidT 2000 leaves
    ''' 93000.
    ''' </summary>
    Private Sub GetKin(ByRef Prtkin As Lbprog.Kinrec, ByRef RstRslt As Recordset)
        Prtkin.Ccode = RstRslt.Fields(0).Value
        Prtkin.Ecode = RstRslt.Fields(1).Value
        Prtkin.Ketos = RstRslt.Fields(2).Value
        Prtkin.Kmonth = RstRslt.Fields(3).Value
        Prtkin.Kapod = RstRslt.Fields(4).Value
        LoadKinKin(Prtkin, False, False, True, False, False, False, False, False)
        CalcKinSums(Prtkin)
        Dim I As Byte
        For I = 0 To 4
            If Prtkin.KepEidos(I) = 1 Then
                Prtkin.Splhr = Prtkin.Splhr - Prtkin.KepidAxia(I)
            End If
        Next
        Prtkin.Splhr = Prtkin.Splhr - Prtkin.KepidT
    End Sub
    ''' <summary>
    ''' Writes one file per company and Etrap group, using the layout stored for that Etrap code in
    ''' Trap and Trap1. Each group has up to five line layouts. A layout holding per-Ergaz codes
    ''' writes one line per Ergaz code through ReadData, other layouts write a single line through
    ''' WrtLin, and layouts that print counts or totals first get a counting pass through ReadData
    ''' with DoWrt False. Recno keeps the group's first row so each pass can restart there.
    ''' </summary>
    Private Sub WrtTrap(ByRef Ocomp As String, ByRef RstRslt As Recordset, ByRef Otrap As String, ByRef Oerg As String, ByRef TrapRslt As Recordset, ByRef SypoCod() As String, ByRef SypoPlhr() As Integer, ByRef Recno As Object, ByRef DoWrt As Boolean, ByRef Tsum As Integer, ByRef Tlin As Integer, ByRef Terg As Integer, ByRef K As Byte, ByRef PrtKin As Lbprog.Kinrec, ByRef Esum As Integer, ByRef MaxLen As Integer, ByRef AaErg As Integer)
        Dim Temp As String
        Dim J As Byte
        Dim Kinama As Boolean
        Dim Undocount As Boolean
        Do
            Ocomp = RstRslt.Fields(0).Value
            Otrap = RstRslt.Fields(RstRslt.Fields.Count - 4).Value
            Oerg = ""

            TrapRslt.Open("Select Trap.*,Trap1.Tline13,Trap1.Tline23,Trap1.Tline33,Trap1.Tline43,Trap1.Tline53 From Trap Inner Join Trap1 On Trap.Tcode=Trap1.Tcode Where Trap.Tcode='" & Replace(RstRslt.Fields(RstRslt.Fields.Count - 4).Value & "", "'", "''") & "'", MisCon, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockReadOnly)
            If TrapRslt.RecordCount > 0 Then
                LoadTrap(TrapRslt, RstRslt, MaxLen)
                ' The file name comes from the layout; GetFile gets the company code and can
                ' refuse, which ends the export.
                FlExtName = "C:\" & Trap.Tfile
                If Not GetFile(Ocomp, "") Then
                    TrapRslt.Close()
                    Exit Sub
                End If
                ' Opened as file number 1, which WrtLin and WrtYpo write to and PrtTrapErr closes
                ' on error.
                FileOpen(1, FlExtName, OpenMode.Output, OpenAccess.Write, OpenShare.Shared)

                ' Subtotal slots are cleared for each group so EtrapYpo sums do not carry from one
                ' file into the next.
                For J = 0 To 99
                    SypoCod(J) = ""
                    SypoPlhr(J) = 0
                Next J
                If Not RstRslt.EOF Then Recno = RstRslt.Bookmark
                For J = 0 To 4
                    Oerg = ""
                    Kinama = False
                    Undocount = False
                    DoWrt = False
                    Tsum = 0
                    Tlin = 0
                    Terg = 0

                    Dim Idx As Byte
                    ' Scans the 15 slots of layout J. Codes 10 to 18 and 26 are per-Ergaz values,
                    ' so Kinama marks a repeated detail line; codes 7 to 9 and 25 set Undocount,
                    ' which asks for a counting pass first. And binds tighter than Or, so each
                    ' range test stays whole.
                    For Idx = 0 To 14
                        'Gia kathe yparxon pedio tou trapeziou arxeiou

                        Kinama = Kinama Or Trap.Tcod(J, Idx) >= 10 And Trap.Tcod(J, Idx) <= 18 Or (Trap.Tcod(J, Idx) = 26)
                        Undocount = Undocount Or Trap.Tcod(J, Idx) >= 7 And Trap.Tcod(J, Idx) <= 9 Or Trap.Tcod(J, Idx) = 25
                    Next Idx

                    ' Counting pass: with DoWrt False, ReadData fills Tlin, Terg and Tsum and
                    ' writes nothing.
                    If Undocount Then ReadData(SypoCod, SypoPlhr, Recno, DoWrt, Tsum, Tlin, RstRslt, Ocomp, Otrap, Oerg, Terg, J, PrtKin, Esum, AaErg, Idx, MaxLen)
                    If Kinama Then
                        ' Writing pass: DoWrt True makes ReadData write a line per Ergaz code.
                        DoWrt = True
                        ReadData(SypoCod, SypoPlhr, Recno, DoWrt, Tsum, Tlin, RstRslt, Ocomp, Otrap, Oerg, Terg, J, PrtKin, Esum, AaErg, Idx, MaxLen)
                    Else
                        ' A layout with no per-Ergaz codes is written once, e.g. as a header or
                        ' trailer line.
                        WrtLin(DoWrt, Tsum, Tlin, RstRslt, AaErg, J, Esum, Terg, SypoCod, SypoPlhr, MaxLen, K)
                    End If
                Next J
                FileClose(1)
                ' Column 17 of the layout row names a program to run on the finished file; Ckrypt
                ' is read from the group's last row, reached by stepping back as PrtOne does.
                If Trim(TrapRslt.Fields(17).Value) <> "" Then
                    Temp = ""
                    If RstRslt.EOF Then
                        RstRslt.MoveLast()
                    Else
                        RstRslt.MovePrevious()
                    End If
                    For J = 0 To 4
                        ' Ckrypt holds five 20-character slots, each a four-character Etrap code
                        ' followed by 16 characters; the slot whose code equals this group's Etrap
                        ' supplies the /K value. Slot 1, for example, has its code in characters
                        ' 21 to 24 and its value in 25 to 40.
                        If Mid(RstRslt.Fields(RstRslt.Fields.Count - 12).Value, J * 20 + 1, 4) = RstRslt.Fields(RstRslt.Fields.Count - 4).Value Then
                            Temp = Trim(Mid(RstRslt.Fields(RstRslt.Fields.Count - 12).Value, J * 20 + 5, 16))
                            Exit For
                        End If
                    Next J
                    If Temp <> "" Then
                        ' The program path is quoted so spaces in it survive; the file name and
                        ' the Ckrypt value go in as switches.
                        Shell("""" & Trim(TrapRslt.Fields(17).Value) & """ /T:TXT /S:" & FlExtName & " /K:" & Temp, AppWinStyle.NormalFocus)
                    End If
                    ' Moves forward again after the step back above.
                    RstRslt.MoveNext()
                End If
                ErrMess(43, "", "", 0)
            Else
                ' With no layout for this Etrap code, the export stops at this group.
                ErrMess(8, "", "", 0)
                TrapRslt.Close()
                Exit Do
            End If

            TrapRslt.Close()
        Loop Until RstRslt.EOF

	End Sub
    Private Sub ReadData(ByRef SypoCod() As String, ByRef SypoPlhr() As Integer, ByRef Recno As Object, ByRef DoWrt As Boolean, ByRef Tsum As Integer, ByRef Tlin As Integer, ByRef RstRslt As Recordset, ByRef Ocomp As String, ByRef Otrap As String, ByRef Oerg As String, ByRef Terg As Integer, ByRef I As Byte, ByRef PrtKin As Lbprog.Kinrec, ByRef Esum As Integer, ByRef AaErg As Integer, ByRef J As Byte, ByRef MaxLen As Integer)

        Dim Y As Byte
        ' Each pass restarts at the group's first row.
        RstRslt.Bookmark = Recno
        Do
            ' Leaving on a group change without MoveNext keeps the cursor on the next group's
            ' first row, where WrtTrap picks it up.
            If Ocomp <> RstRslt.Fields(0).Value Or Otrap <> RstRslt.Fields(RstRslt.Fields.Count - 4).Value Then
                Exit Do
            End If
            If Oerg <> RstRslt.Fields(1).Value Then
                ' A finished Ergaz code is written only when one came before it; WrtLin steps back
                ' to it and forward again.
                If Oerg <> "" And DoWrt = True Then WrtLin(DoWrt, Tsum, Tlin, RstRslt, AaErg, I, Esum, Terg, SypoCod, SypoPlhr, MaxLen, Y)
                If DoWrt = False Then
                    Terg = Terg + 1
                    Tlin = Tlin + 1
                End If
            End If
            Oerg = RstRslt.Fields(1).Value

            GetKin(PrtKin, RstRslt)
            ' Finds the slot for this row's EtrapYpo: the first slot already holding it, or else
            ' the first empty one. Rows with EtrapYpo A, B, A put two amounts in slot 0 (A) and
            ' one in slot 1 (B); a 101st distinct value finds no slot and is not summed.
            Y = 0
            Do
                If RstRslt.Fields(RstRslt.Fields.Count - 2).Value = SypoCod(Y) Or SypoCod(Y) = "" Then
                    SypoCod(Y) = RstRslt.Fields(RstRslt.Fields.Count - 2).Value
                    Select Case PopSelected
                        Case 1
                            SypoPlhr(Y) += PrtKin.Splhr
                        Case 2 To 5
                            SypoPlhr(Y) += PrtKin.Kprokat(PopSelected - 2)
                    End Select
                    Exit Do
                End If
                Y += 1
            Loop Until Y > 99
            ' Tsum grows only in the counting pass, so the writing pass does not add the group
            ' total a second time.
            Select Case PopSelected
                Case 1
                    If Not DoWrt Then Tsum += PrtKin.Splhr
                    Esum += PrtKin.Splhr
                Case 2 To 5
                    If Not DoWrt Then Tsum += PrtKin.Kprokat(PopSelected - 2)
                    Esum += PrtKin.Kprokat(PopSelected - 2)
            End Select
            RstRslt.MoveNext()
        Loop Until RstRslt.EOF
        ' The group's last Ergaz code is still pending when the loop ends, so it is written here.
        If DoWrt = True Then WrtLin(DoWrt, Tsum, Tlin, RstRslt, AaErg, I, Esum, Terg, SypoCod, SypoPlhr, MaxLen, Y)

    End Sub

    ''' <summary>
    ''' Fills Trap from one joined Trap/Trap1 row: file name, sequence number, decimal style, three
    ''' 1/0 flags, then five line layouts of 15 slots each. It also works out MaxLen, which WrtYpo
    ''' uses for padding.
    ''' </summary>
    Private Sub LoadTrap(ByRef TrapRslt As Recordset, ByRef RstRslt As Recordset, ByRef MaxLen As Integer)
        Dim I, J As Byte
        Dim Pos As Integer
        Trap.Initialize()
        Trap.Tfile = TrapRslt.Fields(1).Value
        Trap.TaaNo = CInt(CStr(TrapRslt.Fields(2).Value))
        Trap.Ttab = TrapRslt.Fields(14).Value = 1
        Trap.Twin = TrapRslt.Fields(15).Value = 1
        Trap.Tadd = TrapRslt.Fields(16).Value = 1
        Trap.Tdec = TrapRslt.Fields(3).Value
        For I = 0 To 4
            For J = 0 To 4
                Trap.Tcod(I, J) = Val(Mid(TrapRslt.Fields(I * 2 + 4).Value, J * 48 + 1, 2))
                Trap.Tstart(I, J) = Val(Mid(TrapRslt.Fields(I * 2 + 4).Value, J * 48 + 3, 4))
                Trap.Tlen(I, J) = Val(Mid(TrapRslt.Fields(I * 2 + 4).Value, J * 48 + 7, 2))
                Trap.Tkeim(I, J) = RTrim(Mid(TrapRslt.Fields(I * 2 + 4).Value, J * 48 + 9, 40))
                Trap.Tcod(I, J + 5) = Val(Mid(TrapRslt.Fields(I * 2 + 5).Value, J * 48 + 1, 2))
                Trap.Tstart(I, J + 5) = Val(Mid(TrapRslt.Fields(I * 2 + 5).Value, J * 48 + 3, 4))
                Trap.Tlen(I, J + 5) = Val(Mid(TrapRslt.Fields(I * 2 + 5).Value, J * 48 + 7, 2))
                Trap.Tkeim(I, J + 5) = RTrim(Mid(TrapRslt.Fields(I * 2 + 5).Value, J * 48 + 9, 40))
                Trap.Tcod(I, J + 10) = Val(Mid(TrapRslt.Fields(TrapRslt.Fields.Count - 5 + I).Value, J * 48 + 1, 2))
                Trap.Tstart(I, J + 10) = Val(Mid(TrapRslt.Fields(TrapRslt.Fields.Count - 5 + I).Value, J * 48 + 3, 4))
                Trap.Tlen(I, J + 10) = Val(Mid(TrapRslt.Fields(TrapRslt.Fields.Count - 5 + I).Value, J * 48 + 7, 2))
                Trap.Tkeim(I, J + 10) = RTrim(Mid(TrapRslt.Fields(TrapRslt.Fields.Count - 5 + I).Value, J * 48 + 9, 40))
            Next J
        Next I
        ' MaxLen is the last column of the widest line. Each layout is scanned from its last used
        ' slot: a slot with start 50 and length 10 gives 59, and with Ttab on, Pos+1 tab
        ' characters are added (63 for slot 3).
        MaxLen = 0
        For I = 0 To 4
            For Pos = 14 To 0 Step -1
                If Trap.Tcod(I, Pos) Then
                    If MaxLen < Trap.Tstart(I, Pos) + Trap.Tlen(I, Pos) Then
                        MaxLen = Trap.Tstart(I, Pos) + Trap.Tlen(I, Pos) - 1
                        If Trap.Ttab Then MaxLen = MaxLen + Pos + 1
                        Exit For
                    End If
                End If
            Next Pos
        Next I
        ' With Tadd set, the sequence number is raised and saved before any line is written, so
        ' code 4 prints the new value.
        If Trap.Tadd Then
            Trap.TaaNo += 1
            MisCon.Execute("Update Trap Set TaaNo=" & CStr(Trap.TaaNo) & " Where Tcode='" & Replace(RstRslt.Fields(RstRslt.Fields.Count - 4).Value & "", "'", "''") & "'", , ADODB.CommandTypeEnum.adCmdText)
        End If
	End Sub
    Private Sub WrtLin(ByRef DoWrt As Boolean, ByRef Tsum As Integer, ByRef Tlin As Integer, ByRef RstRslt As Recordset, ByRef AaErg As Integer, ByRef I As Byte, ByRef Esum As Integer, ByRef Terg As Integer, ByRef SypoCod() As String, ByRef SypoPlhr() As Integer, ByRef MaxLen As Integer, ByRef K As Byte)
        Dim Outp As String
        Dim Out2 As String
        Dim J As Byte
        If RstRslt.EOF Then
            RstRslt.MoveLast()
        Else
            RstRslt.MovePrevious()
        End If
        If Not DoWrt Then
            Tlin = Tlin + 1
        Else
            AaErg = AaErg + 1

        End If
        Outp = ""
        For J = 0 To 14
            If Trap.Tcod(I, J) = 0 Then Exit For


            Select Case Trap.Tcod(I, J)
                Case 1
                    ' Code 1 is fixed text from the layout, cut or space-padded to Tlen.
                    Out2 = Mid(Trap.Tkeim(I, J), 1, Trap.Tlen(I, J))
                    Outp &= Out2 & New String(" ", Trap.Tlen(I, J) - Len(Out2))
                Case 2
                    ' Code 2 takes the last Tlen digits of the four-digit year; Tlen 2 reads
                    ' characters 3 and 4.
                    Outp &= Mid(CStr(Val(Etos.Text)), 5 - Trap.Tlen(I, J), Trap.Tlen(I, J))
                Case 3
                    Outp = Outp & IIf(Val(Mon.Text) <= 9, "0" & CStr(Val(Mon.Text)), CStr(Val(Mon.Text)))
                Case 4
                    ' Counters are zero-padded on the left to Tlen, e.g. 123 with Tlen 5 gives
                    ' 00123; a longer number keeps only its last Tlen digits, so 1234567 with Tlen
                    ' 4 gives 4567.
                    Out2 = Format(Trap.TaaNo, "#########0")
                    If Len(Out2) > Trap.Tlen(I, J) Then
                        Outp &= Mid(Out2, Len(Out2) - Trap.Tlen(I, J) + 1, Trap.Tlen(I, J))
                    Else
                        Outp &= New String("0", Trap.Tlen(I, J) - Len(Out2)) & Out2
                    End If
                Case 5, 19
                    ' Codes 5 and 19 give the last Tlen characters of Sdate as yyyyMMdd; code 6
                    ' gives the first Tlen characters of ddMMyy.
                    Out2 = Format(Sdate, "yyyyMMdd")
                    Outp &= Mid(Out2, 9 - Trap.Tlen(I, J), Trap.Tlen(I, J))
                Case 6
                    Out2 = Format(Sdate, "ddMMyy")
                    Outp &= Mid(Out2, 1, Trap.Tlen(I, J))
                Case 7
                    Out2 = Format(Tlin, "#########0")
                    If Len(Out2) > Trap.Tlen(I, J) Then
                        Outp &= Mid(Out2, 11 - Trap.Tlen(I, J), Trap.Tlen(I, J))
                    Else
                        Outp &= New String("0", Trap.Tlen(I, J) - Len(Out2)) & Out2
                    End If
                Case 8
                    Out2 = Format(Terg, "#########0")
                    If Len(Out2) > Trap.Tlen(I, J) Then
                        Outp &= Mid(Out2, 11 - Trap.Tlen(I, J), Trap.Tlen(I, J))
                    Else
                        Outp &= New String("0", Trap.Tlen(I, J) - Len(Out2)) & Out2
                    End If
                Case 9
                    ' With Tdec 0 the amount is written as raw hundredths. Otherwise it is divided
                    ' by 100 and the third character from the end, the decimal separator, becomes
                    ' a comma for Tdec 1 or a dot for any other value, e.g. Tsum 123450 gives
                    ' 1234.50, then 1234,50.
                    If Trap.Tdec = 0 Then
                        Out2 = Format(Tsum, "############0")
                    Else
                        Out2 = Format(Tsum / 100, "#########0.00")
                        If Trap.Tdec = 1 Then
                            Mid(Out2, Len(Out2) - 2, 1) = ","
                        Else
                            Mid(Out2, Len(Out2) - 2, 1) = "."
                        End If
                    End If
                    If Len(Out2) > Trap.Tlen(I, J) Then

                        Outp = Outp & Mid(Out2, 13 - Trap.Tlen(I, J), Trap.Tlen(I, J))
                    Else
                        Outp = Outp & New String("0", Trap.Tlen(I, J) - Len(Out2)) & Out2
                    End If
                Case 10
                    Out2 = Format(AaErg, "#########0")
                    If Len(Out2) > Trap.Tlen(I, J) Then
                        Outp &= Mid(Out2, 11 - Trap.Tlen(I, J), Trap.Tlen(I, J))
                    Else
                        Outp &= New String("0", Trap.Tlen(I, J) - Len(Out2)) & Out2
                    End If
                Case 11
                    ' Codes 11, 13 to 18, 22, 25 and 26 copy a query column (EtrapLog, Eepon,
                    ' Eonoma, EonomPat, Eafm, Etaft, Ecode, EtrapYpo, ClogTrap), cut or
                    ' space-padded to Tlen; code 26 keeps the right end of EtrapLog instead.
                    Out2 = Mid(RstRslt.Fields(RstRslt.Fields.Count - 3).Value, 1, Trap.Tlen(I, J))
                    Outp &= Out2 & New String(" ", Trap.Tlen(I, J) - Len(Out2))
                Case 12
                    If Trap.Tdec = 0 Then
                        Out2 = Format(Esum, "############0")
                    Else
                        Out2 = Format(Esum / 100, "#########0.00")
                        If Trap.Tdec = 1 Then
                            Mid(Out2, Len(Out2) - 2, 1) = ","
                        Else
                            Mid(Out2, Len(Out2) - 2, 1) = "."
                        End If
                    End If
                    If Len(Out2) > Trap.Tlen(I, J) Then
                        Outp = Outp & Mid(Out2, 13 - Trap.Tlen(I, J), Trap.Tlen(I, J))
                    Else
                        Outp = Outp & New String("0", Trap.Tlen(I, J) - Len(Out2)) & Out2
                    End If
                Case 13
                    Out2 = Mid(RstRslt.Fields(RstRslt.Fields.Count - 7).Value, 1, Trap.Tlen(I, J))
                    Outp &= Out2 & New String(" ", Trap.Tlen(I, J) - Len(Out2))
                Case 14
                    Out2 = Mid(RstRslt.Fields(RstRslt.Fields.Count - 6).Value, 1, Trap.Tlen(I, J))
                    Outp &= Out2 & New String(" ", Trap.Tlen(I, J) - Len(Out2))
                Case 15
                    Out2 = Mid(RstRslt.Fields(RstRslt.Fields.Count - 5).Value, 1, Trap.Tlen(I, J))
                    Outp &= Out2 & New String(" ", Trap.Tlen(I, J) - Len(Out2))
                Case 16
                    Out2 = Mid(RstRslt.Fields(RstRslt.Fields.Count - 10).Value, 1, Trap.Tlen(I, J))
                    Outp &= Out2 & New String(" ", Trap.Tlen(I, J) - Len(Out2))
                Case 17
                    Out2 = Mid(RstRslt.Fields(RstRslt.Fields.Count - 9).Value, 1, Trap.Tlen(I, J))
                    Outp &= Out2 & New String(" ", Trap.Tlen(I, J) - Len(Out2))
                Case 18
                    Out2 = Mid(RstRslt.Fields(1).Value, 1, Trap.Tlen(I, J))
                    Outp &= Out2 & New String(" ", Trap.Tlen(I, J) - Len(Out2))
                Case 20
                    Out2 = Format(Sdate, "ddMMyyyy")
                    Outp &= Mid(Out2, 1, Trap.Tlen(I, J))
                Case 21
                    Out2 = Format(Now, "HH:mm:ss")
                    Outp &= Mid(Out2, 1, Trap.Tlen(I, J))
                Case 22
                    Out2 = Mid(RstRslt.Fields(RstRslt.Fields.Count - 2).Value, 1, Trap.Tlen(I, J))
                    Outp &= Out2 & New String(" ", Trap.Tlen(I, J) - Len(Out2))
                Case 23
                    ' Code 23 writes the subtotal lines in place of a field: one is taken from
                    ' Tlin here, and WrtYpo then adds one for each subtotal line it writes.
                    Tlin -= 1
                    WrtYpo(SypoCod, SypoPlhr, Tlin, MaxLen, I, RstRslt)
                Case 24
                    Out2 = Format(Now, "HHmmss")
                    Outp &= Mid(Out2, 1, Trap.Tlen(I, J))
                Case 25
                    Out2 = Mid(RstRslt.Fields(RstRslt.Fields.Count - 11).Value, 1, Trap.Tlen(I, J))
                    Outp &= Out2 & New String(" ", Trap.Tlen(I, J) - Len(Out2))
                Case 26
                    Out2 = Microsoft.VisualBasic.Right(RstRslt.Fields(RstRslt.Fields.Count - 3).Value, Trap.Tlen(I, J))
                    Outp &= Out2 & New String(" ", Trap.Tlen(I, J) - Len(Out2))
            End Select
            ' With Ttab set, every field, the last one included, is followed by a tab.
            If Trap.Ttab Then Outp &= Chr(9)
        Next J
        ' A layout that produced no text writes nothing.
        If Outp <> "" Then
            ' When Twin is off, the line goes through ConvToDos with mode 2 before it is written.
            If Trap.Twin = 0 Then
                Outp = Lbmodule.ConvToDos(Outp, 2)
            End If
            PrintLine(1, Outp)
        End If
        RstRslt.MoveNext()
        Esum = 0
    End Sub
    ''' <summary>
    ''' Writes one line per filled subtotal slot, stopping at the first empty slot, and adds each
    ''' line to Tlin. Unlike WrtLin it places fields by column: spaces fill up to Tstart-1 before
    ''' each field, so a field with Tstart 20 begins in column 20. Only codes 1, 22 and 23 produce
    ''' text; 23 prints the slot's sum formatted by Tdec as in WrtLin, and each line is padded to
    ''' MaxLen.
    ''' </summary>
    Private Sub WrtYpo(ByRef SypoCod() As String, ByRef SypoPlhr() As Integer, ByRef Tlin As Integer, ByRef MaxLen As Integer, ByRef I As Byte, ByRef RstRslt As Recordset)
		Dim Out2 As String
		Dim Outp As String
		Dim J As Byte
        Dim Y As Byte
		For J = 0 To 99
			Outp = ""
            If SypoCod(J) = "" Then Exit For
            Tlin = Tlin + 1
            For Y = 0 To 14
                If Trap.Tcod(I, Y) = 0 Then Exit For
                Outp &= New String(" ", Trap.Tstart(I, Y) - Len(Outp) - 1)
                Select Case Trap.Tcod(I, Y)
                    Case 1
                        Out2 = Mid(Trap.Tkeim(I, Y), 1, Trap.Tlen(I, Y))
                        Outp = Outp & Out2 & New String(" ", Trap.Tlen(I, Y) - Len(Out2))
                    Case 22
                        Out2 = Mid(RstRslt.Fields(RstRslt.Fields.Count - 2).Value, 1, Trap.Tlen(I, Y))
                        Outp = Outp & Out2 & New String(" ", Trap.Tlen(I, Y) - Len(Out2))
                    Case 23
                        If Trap.Tdec = 0 Then
                            Out2 = Format(SypoPlhr(J), "############0")
                        Else
                            Out2 = Format(SypoPlhr(J) / 100, "#########0.00")
                            If Trap.Tdec = 1 Then
                                Mid(Out2, Len(Out2) - 2, 1) = ","
                            Else
                                Mid(Out2, Len(Out2) - 2, 1) = "."
                            End If
                        End If
                        If Len(Out2) > Trap.Tlen(I, Y) Then
                            Outp &= Mid(Out2, 13 - Trap.Tlen(I, Y), Trap.Tlen(I, Y))
                        Else
                            Outp &= New String("0", Trap.Tlen(I, Y) - Len(Out2)) & Out2
                        End If
                End Select
                If Trap.Ttab Then Outp = Outp & Chr(9)
            Next Y
            If Outp <> "" Then
                Outp = Outp & New String(" ", MaxLen - Len(Outp))
                If Trap.Twin = 0 Then
                    Outp = Lbmodule.ConvToDos(Outp, 2)
                End If
                PrintLine(1, Outp)
            End If
        Next J
        Outp = ""
	End Sub
	Private Sub Epilbut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles EpilBut.Click
        Dim X As Short
		Dim Rst As New ADODB.Recordset
		Dim Y As Short
		Dim Titl As String
        Dim KodPer As String = ""
		If Trim(Ccode(0).Text) = Trim(Ccode(1).Text) And Trim(Ccode(0).Text) <> "" Then
			Titl = "Επιλογή Εργαζομένων"
			Rst.Open("Select Eepon,Eonoma From Ergaz Where Ccode='" & Replace(Ccode(0).Text, "'", "''") & "' And Ecode In (Select Ecode From Kins Where Kins.Ccode=Ergaz.Ccode And Kins.Ecode=Ergaz.Ecode And Ketos=" & CStr(Val(Etos.Text)) & " And Kmonth=" & CStr(Val(Trim(Mon.Text))) & ") Order By Eepon,Ecode", MisCon, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockReadOnly)
			If Rst.RecordCount > 0 Then
				Rst.MoveFirst()
				Do 
                    KodPer &= Trim(Rst.Fields(0).Value) & " " & Trim(Rst.Fields(1).Value) & "|"
					Rst.MoveNext()
				Loop Until Rst.EOF
			End If
		Else
			Titl = "Επιλογή Εταιρειών"
			Rst.Open("Select Cepon From Company Order By Cepon", MisCon, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockReadOnly)
			If Rst.RecordCount > 0 Then
				Rst.MoveFirst()
                Do
                    KodPer &= Trim(Rst.Fields(0).Value) & "|"
					Rst.MoveNext()
				Loop Until Rst.EOF
			End If
		End If
		Rst.Close()
        If KodPer <> "" Then
			Lbscroll.MdiParent = Main
			Lbscroll.Show()
            ' Centres the list in the main window's client area; e.g. a width of 800 and a list
            ' width of 300 give X 250.
            X = (MainClWid - Lbscroll.Width) / 2
            Y = (MainClHei - Lbscroll.Height) / 2
            Lbscroll.InitScroll(X, Y, Titl, KodPer, True)
        End If
		' F4 keeps the Activated handler from treating the return from Lbscroll as an F3 pick or
		' as a plain reactivation.
		Keypr = System.Windows.Forms.Keys.F4
		Rst = Nothing
	End Sub
	''' <summary>
	''' Shows the name for the code in TrapCod, read from the Codes row keyed by "09" plus the code
	''' and sliced with the Codes(9) start and length. An unknown code is cleared along with its
	''' name; this also runs after an F3 pick.
	''' </summary>
	Private Sub LoadTrap()
		Dim Rst As New ADODB.Recordset
		If Trim(TrapCod.Text) = "" Then
			TrapLekt.Text = ""
			Exit Sub
		End If
		Rst.Open("Select Cline From Codes Where Ccode='09" & Replace(TrapCod.Text, "'", "''") & "'", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
		If Rst.RecordCount > 0 Then
			TrapLekt.Text = Mid(Rst.Fields(0).Value, Codes(9).FldStart(0), Codes(9).FldLen(0))
		Else
			TrapCod.Text = ""
			TrapLekt.Text = ""
		End If
		Rst.Close()
		Rst = Nothing
	End Sub
	Private Sub TrapCod_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TrapCod.Leave
		LoadTrap()
	End Sub
    ''' <summary>
    ''' Layout of the current Etrap group's output file, filled by the three-argument LoadTrap and
    ''' read by WrtLin and WrtYpo.
    ''' </summary>
    Dim Trap As TrapRec
    ''' <summary>
    ''' Tcod, Tstart, Tlen and Tkeim are indexed by layout (0 to 4) and slot (0 to 14); a Tcod of 0
    ''' ends a layout.
    ''' </summary>
    Private Structure TrapRec
        Dim Tfile As String
        Dim TaaNo As Integer
        Dim Tdec As Byte
        Dim Ttab As Boolean
        Dim Twin As Boolean
        Dim Tadd As Boolean
        Dim Tcod As Short(,)
        Dim Tstart As Short(,)
        Dim Tlen As Byte(,)
        Dim Tkeim As String(,)
        ''' <summary>
        ''' The arrays start as Nothing in a structure, so Initialize must run before LoadTrap fills
        ''' them; the ReDim also drops the previous group's layout.
        ''' </summary>
        Sub Initialize()
            ReDim Tcod(4, 14), Tstart(4, 14), Tlen(4, 14), Tkeim(4, 14)
        End Sub
    End Structure
End Class
