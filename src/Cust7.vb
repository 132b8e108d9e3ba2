' Builds a monthly withheld-tax listing for one company, either shown on screen through Lbprint or
' written as a fixed-width 148-column file that is then archived and handed to a send dialog. The
' form collects company code, year and month, and PrtPros runs CalcProsMonth twice: first with
' ErgNo 0, which only fills the company totals in EntSums, then with the chosen mode. The file
' header written by WrtTotal reads those totals, so the first pass must come first. CalcProsMonth
' reads one recordset ordered by company, Eafm and EapodType2. It sums each group of rows through
' SumOne or SumApol, then hands the finished group to PrtErg, which splits it into typed lines for
' PrtOne (screen) or WrtOne (file). The writers share the Lin buffer and file number 1, and PrtErg
' and Transfer step the cursor back one row to read the group just closed.
Imports ADODB
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Public Class Cust7

    ''' <summary>
    ''' KeyPr keeps the last key code stored by PrtEntypa_KeyDown, and Activated reads it: Keys.F3
    ''' means the company search was opened, and 0 means a first activation or a key that was
    ''' consumed. FldCnt is filled by CountCtrls at load and passed to the Lbmodule arrow and Enter
    ''' navigation.
    ''' </summary>
    Private KeyPr, FldCnt As Short
    ''' <summary>
    ''' ErgNo selects the output. 1 prints to the Lbprint viewer, 2 and up write the file in
    ''' CalcProsMonth, and 3 also takes the send branch in Transfer. CalcProsMonth receives 0 only
    ''' for the totals pass.
    ''' </summary>
    Private ErgNo As Byte
    Private Lin As String
    Private Sub Mon_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Mon.Enter
        With Mon
            ' Selecting the whole text on entry makes typing replace the month instead of
            ' inserting into it.
            .SelectionStart = 0
            .SelectionLength = .MaxLength
        End With
    End Sub
    Private Sub Mon_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Mon.Leave

        FixNumTxt(Mon, 0, False)
        ' Val gives 0 for empty or non-numeric text, so blank, invalid and out-of-range months all
        ' fall back to the month of Sdate. For example, "13" becomes that month.
        If Val(Mon.Text) = 0 Or Val(Mon.Text) > 12 Then Mon.Text = Month(Sdate)

    End Sub
    Private Sub Etos_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Etos.Enter
        With Etos
            ' Same select-all behaviour as the month box.
            .SelectionStart = 0
            .SelectionLength = .MaxLength
        End With
    End Sub
    Private Sub Etos_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Etos.Leave

        FixNumTxt(Etos, 0, False)
        ' A year shorter than four characters, such as "24", is replaced by the year of Sdate. Any
        ' four-character year passes this check unchanged.
        If Len(Trim(Etos.Text)) < 4 Then Etos.Text = Year(Sdate)

    End Sub
    ''' <summary>
    ''' Handles MouseUp on the form itself and offers a popup through the shared PopStr, LbPopUp and
    ''' PopSelected. Choices 1 to 3 become ErgNo directly, in the same order as toolbar indexes 1 to
    ''' 3. Choice 4, or 0 when nothing is picked, returns without printing.
    ''' </summary>
    Private Sub PrtEntypa_MouseUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Me.MouseUp
        PopStr = "Οθόνη|Αρχείο|Ηλεκτρονική Αποστολή|Εξοδος|"
        LbPopUp.ShowDialog()
        If PopSelected = 4 Or PopSelected = 0 Then Return
        ErgNo = PopSelected
        PrtPros()

    End Sub
    Private Sub PrtEntypa_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' CompSel is a shared flag that Load resets to False, so it reads True only once this form
        ' is closing.
        CompSel = True
    End Sub
    Private Sub Ccode_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ccode.Leave
        Dim Rs As New Recordset
        ' A blank code clears the company name and skips the query.
        If Trim(Ccode.Text) = "" Then
            Cepon.Text = ""
            Exit Sub
        End If
        ' Quotes are doubled so the code stays inside the SQL literal. The keyset cursor gives a
        ' usable RecordCount for the test below.
        Rs.Open("Select Cepon,Cmon From Company Where Ccode='" & Replace(Trim(Ccode.Text), "'", "''") & "'", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
        If Rs.RecordCount > 0 Then
            Cepon.Text = Rs.Fields(0).Value
        Else
            ' An unknown code blanks both boxes, and PrtPros then refuses to run because it exits
            ' on a blank Ccode.
            Ccode.Text = ""
            Cepon.Text = ""
        End If
        Rs.Close()
        Rs = Nothing

    End Sub
    Private Sub Exodos()
        Me.Close()
    End Sub
    Private Sub Find_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Find.Click

        ' Focus moves to Ccode first because the F3 branch of KeyDown opens the search only when
        ' the active control's name starts with "Ccode". The simulated F3 also leaves KeyPr at
        ' Keys.F3, so Activated picks up the chosen code when the search closes.
        Ccode.Focus()
        PrtEntypa_KeyDown(Me, New System.Windows.Forms.KeyEventArgs(System.Windows.Forms.Keys.F3))

    End Sub
	Private Sub PrtEntypa_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated

        ' A minimized form is skipped so that focus changes are not forced while it is not
        ' visible.
        If Me.WindowState = System.Windows.Forms.FormWindowState.Minimized Then Return

        ' Keys.F3 is left in KeyPr by KeyDown when F3 opened the company search. On return,
        ' Gcode(0) is taken as the chosen code.
        If KeyPr = System.Windows.Forms.Keys.F3 Then
			' After a search, the code in Gcode(0) is validated through Ccode_Leave, which fills
			' the name. Focus then moves to Etos even when no code was chosen.
			If Strings.Left(Me.ActiveControl.Name, 5) = "Ccode" Then
				If Trim(Gcode(0)) <> "" Then
					Ccode.Text = Trim(Gcode(0))
					Ccode_Leave(Ccode, New System.EventArgs())
				End If
				Etos.Focus()
			End If
		End If
		' KeyPr is 0 after Load, after navigation keys and F10, and after PrtPros, so in those
		' cases activation returns focus to the company code.
		If KeyPr = 0 Then Ccode.Focus()

	End Sub
	Private Sub ForAll_Click(ByVal sender As Object, ByVal e As System.EventArgs)


		' Both tests must hold: only controls whose name does not start with "Find" and which are
		' not Buttons reactivate the form. Reactivation runs PrtEntypa_Activated again.
		If Strings.Left(sender.Name, 4) <> "Find" And Not TypeOf sender Is Button Then
			Activate()
		End If

	End Sub
	Private Sub Frm_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Click
		Activate()
	End Sub

	Private Sub PrtEntypa_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Load

		Dim ctrl As Control
		Dim controls As New List(Of Control)
		Dim nextcontrol As Control
		' Walks the tab order from the form itself until GetNextControl returns Nothing,
		' collecting every control reached, so each gets the ForAll_Click handler below.
		nextcontrol = Me.GetNextControl(Me, True)
		controls.Add(nextcontrol)
		Do Until nextcontrol Is Nothing
			nextcontrol = Me.GetNextControl(nextcontrol, True)
			If Not (nextcontrol Is Nothing) Then
				controls.Add(nextcontrol)
			End If
		Loop
		For Each ctrl In controls
			AddHandler ctrl.Click, AddressOf ForAll_Click
		Next
		' The form's position is given in twips and converted to pixels.
		Me.Top = VB6.TwipsToPixelsY(150)
		Me.Left = VB6.TwipsToPixelsX(160)
		KeyPr = 0
		CompSel = False
		ScrStr = ""
		' Toolbar item 1 is hidden, but Tools_ButtonClick still maps indexes 0 and 1 to screen
		' output.
		Tools.Items.Item(1).Visible = False
		LoadPrtImages(Me, 5, ImgLst, Tools)
		FixColors(Me)
		' FldCnt must be set before any Enter or arrow key, because KeyDown passes it to Lbmodule.
		CountCtrls(Me, FldCnt)
		Ccode.Text = Scomp
		' Ccode_Leave is called directly so the default company from Scomp is checked and its name
		' filled, exactly as if the user had left the box.
		Ccode_Leave(eventSender, eventArgs)
		Etos.Text = Year(Sdate)
		Mon.Text = Month(Sdate)

    End Sub

    Private Sub PrtEntypa_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        ' Dividing KeyData by &H10000 leaves only the modifier bits. For example, Shift+Enter
        ' gives 1, so the Select is skipped and only unmodified keys act.
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        If Shift = 0 Then
            Select Case KeyCode
                Case System.Windows.Forms.Keys.Return, System.Windows.Forms.Keys.Down
                    eventArgs.Handled = True
                    Lbmodule.KeyDown(Me, FldCnt, Me.ActiveControl.TabIndex, True)
                    ' Zeroing KeyCode makes KeyPr 0, so the next activation is not mistaken for a
                    ' return from the F3 search.
                    KeyCode = 0
                Case System.Windows.Forms.Keys.Up
                    eventArgs.Handled = True
                    Lbmodule.KeyUp(Me, FldCnt, Me.ActiveControl.TabIndex, True)
                    KeyCode = 0
                Case System.Windows.Forms.Keys.Escape
                    eventArgs.Handled = True
                    Exodos()
                Case System.Windows.Forms.Keys.F3
                    eventArgs.Handled = True
                    ' The search form opens as an MDI child of Main. KeyCode stays F3 and is
                    ' stored in KeyPr for Activated.
                    If Strings.Left(Me.ActiveControl.Name, 5) = "Ccode" Then
                        LbCompSrch.MdiParent = Main
                        LbCompSrch.Show()
                    End If
                ' F10 is a shortcut for screen output, the same as toolbar index 0.
                Case System.Windows.Forms.Keys.F10
                    eventArgs.Handled = True
                    ErgNo = 1
                    PrtPros()
                    KeyCode = 0
            End Select
        End If
        KeyPr = KeyCode
    End Sub

    Private Sub PrtPros()
        ' Kins is the 4 by 12 totals grid passed to CalcProsMonth as EntSums. Pass 0 fills it, and
        ' WrtTotal reads it in the second pass.
        Dim Kins(3, 11) As Integer
        Dim Prt As New Lbprint

        ' The year and month must be non-zero and a company chosen, otherwise nothing runs.
        If Trim(Ccode.Text) = "" Or Val(Etos.Text) = 0 Or Val(Mon.Text) = 0 Then Exit Sub
        On Error GoTo PrintErr
        ' Resetting KeyPr keeps Activated from treating the return from the viewer or the send
        ' dialog as an F3 search result.
        KeyPr = 0

        ' Only screen mode opens the viewer before the passes, so the PutLine calls in the second
        ' pass have a target.
        If ErgNo = 1 Then
            Prt.MdiParent = Main
            Prt.Show()
            Prt.InitTitles("LbCompDt  ErgDt", "Εταιρεία  Εργ/μενος")
        End If

        ' The first call passes 0 to fill the Kins totals without printing or writing anything.
        ' The second call uses the real ErgNo and relies on those totals.
        CalcProsMonth(Prt, Trim(Ccode.Text), Val(Etos.Text), Val(Mon.Text), Kins, 0)
        CalcProsMonth(Prt, Trim(Ccode.Text), Val(Etos.Text), Val(Mon.Text), Kins, ErgNo)

        ' Titles and Initprint are applied after all lines have been added by the second pass. The
        ' width 123 matches the column layout built by PrtOne and PrtTot.
        If ErgNo = 1 Then
            Prt.FixTitles("Εκτύπωση Παρακρατούμενων Φόρων (Eτος " & Etos.Text & " - Mήνα " & Mon.Text & ")", 0, False)
            Prt.FixTitles("                                                           Ακαθ/στες    Σύνολο    Καθαρές Αναλογούν                        ", 1, False)
            Prt.FixTitles("Κωδικός   |Επώνυμο                  |Ονομα     |Α.Φ.Μ.   |  Αποδοχές| Εισφορών|  Αποδοχές|    Φόρος|Εισφ.Αλλ.|Χαρτ.+OΓΑ|KK|", 2, True)
            Prt.Initprint(123, 3, 0, 0, False, False, False, "", "", "")
            Prt.PictPages()
        End If
        On Error GoTo 0
        Exit Sub

PrintErr:
        ' Errors numbered 364 are passed over silently, and any other error is shown. Resume Next
        ' then continues with the following statement.
        If Err.Number <> 364 Then
            MsgBox(Err.Number & " " & Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ !!!")
        End If
        Resume Next

    End Sub

    Private Sub Tools_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button1.Click, Button2.Click, Button3.Click, Button4.Click, Button5.Click

        Dim Btn As System.Windows.Forms.ToolStripItem = eventSender
        ' The button's position on its ToolStrip picks the action: 0 or 1 prints to screen, 2 and
        ' 3 become ErgNo as they are, and 4 closes the form.
        Select Case Btn.Owner.Items.IndexOf(Btn)
            Case 0, 1
                ErgNo = 1
                PrtPros()
            Case 2, 3
                ErgNo = Btn.Owner.Items.IndexOf(Btn)
                PrtPros()
            Case 4
                Exodos()
        End Select

    End Sub
    ''' <summary>
    ''' Builds one month's report for company Ccode. ErgNo 0 only zeroes and accumulates EntSums.
    ''' ErgNo 1 adds lines to Prt. ErgNo 2 and up write file number 1 and pass it to Transfer.
    ''' Errors show a message and resume at the next statement.
    ''' </summary>
    Public Sub CalcProsMonth(ByVal Prt As Lbprint, ByVal Ccode As String, ByVal Etos As Short, ByVal Mon As Byte, ByRef EntSums(,) As Integer, ByVal ErgNo As Byte)
        Dim Rslt As New Recordset
        Dim Rs As New Recordset
        Dim Rsvol As New Recordset
        Dim Rsrv(1) As Recordset
        Dim Vl As String
        Dim PrevVl As String
        Dim ApodTyp As String
        Dim Ysums(5), Esums(10), Sums(6), Asums(5), Osums(5) As Integer
        Dim Aapod(6), AtamEisf(6), Afmy(6), AeisfAll(6) As Integer
        Dim PrtKin As Lbprog.Kinrec
        Dim Ifas, Ir As Integer
        Dim EndOfFil As Boolean
        Dim Avol As Short
        Dim Enomos As String
        Dim Aetos(6) As Short

        On Error GoTo PrintErr
        ' Rsrv(0) holds the main ordered recordset, and Rsrv(1) is a scratch cursor that the
        ' helpers open and close for each lookup.
        PrtKin.Initialize()
        Rsrv(0) = Rslt
        Rsrv(1) = Rs

        ' The Deyar arrays must be loaded for the year before the check below, and before SumOne
        ' matches arrears by Eafm and period.
        LoadDeyarExcell(Etos)

        ' Every non-blank Deyar.Eafm among the 1000 slots must match an Ergaz row. The first one
        ' that does not shows a message and abandons the whole pass through ExitProc, which closes
        ' the still-open Rsrv(0).
        For Ir = 0 To 999
            If Deyar.Eafm(Ir) <> "" Then
                Rsrv(0).Open("Select Ecode From Ergaz Where Eafm='" & Replace(Deyar.Eafm(Ir), "'", "''") & "'", MisCon, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockReadOnly)
                If Rsrv(0).RecordCount <= 0 Then
                    MsgBox("Ο Α.Φ.Μ. " & Deyar.Eafm(Ir) & " δεν υπάρχει.", vbCritical, "ΠΡΟΣΟΧΗ")
                    GoTo ExitProc
                End If
                Rsrv(0).Close()
            End If
        Next Ir

        ' Only the totals pass clears EntSums, so the second pass keeps and reads what the first
        ' pass summed.
        If ErgNo = 0 Then
            For Ir = 0 To 3
                EntSums(Ir, 0) = 0 : EntSums(Ir, 1) = 0 : EntSums(Ir, 2) = 0 : EntSums(Ir, 3) = 0
                EntSums(Ir, 4) = 0 : EntSums(Ir, 5) = 0 : EntSums(Ir, 6) = 0 : EntSums(Ir, 7) = 0
                EntSums(Ir, 8) = 0 : EntSums(Ir, 9) = 0 : EntSums(Ir, 10) = 0 : EntSums(Ir, 11) = 0
            Next Ir
        End If

        ' When AccSql is 0, an inner join returns only employees with movement rows for the month.
        ' Otherwise a left outer join also returns employees with none, whose Kins columns come
        ' back null and are handled through EndOfFil.
        If Appl.AccSql = 0 Then
            Vl = "Select Kins.Kmonth,Kins.Kapod,Ergaz.Ccode,Ergaz.Ecode,EypalOrom,Eamk,Etekna,EapodType2,Eepon,Eonoma,EonomPat,Eafm,Cepon,CtaxisCode,CtaxisPass,Cpateras,CafmTayf,CeidComp,Codos,Cpolh,Ctk,Lafm,Lmemo From (Kins Inner Join Ergaz On Kins.Ccode=Ergaz.Ccode And Kins.Ecode=Ergaz.Ecode) Inner Join Company On Kins.Ccode=Company.Ccode Where Kins.Ccode='" & Replace(Ccode, "'", "''") & "' And Ergaz.EypalOrom In (0,1,2,4) And Ergaz.Efmy=1 And Kins.Ketos=" & Etos & " And Kmonth=" & Mon & " And Kapod In (0,1,2,3,4,5,6,7,8)"
            ' The grouping loop below needs rows ordered by Eafm and then EapodType2, so that each
            ' group arrives as one consecutive run.
            Vl = Vl & " Order By Ergaz.Ccode,Ergaz.Eafm,Ergaz.EapodType2"
        Else
            Vl = "Select Kins.Kmonth,Kins.Kapod,Ergaz.Ccode,Ergaz.Ecode,EypalOrom,Eamk,Etekna,EapodType2,Eepon,Eonoma,EonomPat,Eafm,Cepon,CtaxisCode,CtaxisPass,Cpateras,CafmTayf,CeidComp,Codos,Cpolh,Ctk,Lafm,Lmemo From (Ergaz Left Outer Join Kins On Kins.Ccode=Ergaz.Ccode And Kins.Ecode=Ergaz.Ecode And Kins.Ketos=" & Etos & " And Kmonth=" & Mon & " And Kapod In (0,1,2,3,4,5,6,7,8)) Inner Join Company On Ergaz.Ccode=Company.Ccode Where Ergaz.Ccode='" & Replace(Ccode, "'", "''") & "' And Ergaz.EypalOrom In (0,1,2,4) And Ergaz.Efmy=1 And (Kins.Ketos=" & Etos & " Or Kins.Ketos Is Null)"
            Vl = Vl & " Order By Ergaz.Ccode,Ergaz.Eafm,Ergaz.EapodType2"
        End If

        Rsrv(0).Open(Vl, MisCon, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockReadOnly)

        Ifas = Rsrv(0).RecordCount
        If Ifas > 0 Then
            If ErgNo = 1 Then
                ' In screen mode the company name, cut to 25 characters and padded, is printed
                ' once as a header line before the employee lines.
                Lin = Space(11) & Strings.Left(Rsrv(0).Fields(12).Value, 25) & Space(123 - Len(Strings.Left(Rsrv(0).Fields(12).Value, 25)))
                Prt.PutLine(Lin & "2^   ", Rsrv(0).Fields(2).Value & Space(47 - Len(Rsrv(0).Fields(2).Value)))
            End If

            If Rsrv(0).RecordCount > 0 Then Rsrv(0).MoveFirst()
            ' The output file is opened and WrtTotal writes its three header records before any
            ' employee record, all on file number 1. Cancelling GetFile abandons the pass.
            If ErgNo >= 2 Then
                FlExtName = "C:\JL10"
                If GetFile("", "") = False Then GoTo ExitProc
                FileOpen(1, FlExtName, OpenMode.Output, OpenAccess.Write, OpenShare.LockWrite)
                WrtTotal(Rsrv, Etos, Mon, EntSums)
            End If
            ' Clears the per-group accumulators. Ysums is cleared here only, so it carries the
            ' grand total across all groups.
            For Ir = 0 To 10
                Esums(Ir) = 0
                If Ir <= 5 Then Ysums(Ir) = 0 : Asums(Ir) = 0
                If Ir <= 6 Then Aapod(Ir) = 0 : AtamEisf(Ir) = 0 : Afmy(Ir) = 0 : AeisfAll(Ir) = 0 : Aetos(Ir) = 0
            Next Ir
            EndOfFil = False
            PrevVl = ""
            ' Avol at -1 and an empty PrevVl make the first row open a group without emitting
            ' anything.
            Avol = -1
            If Ifas > 0 Then
                Do
                    ' A group is keyed by the first nine characters of Eafm together with
                    ' EapodType2. When either changes, the group collected so far is closed.
                    If PrevVl <> Strings.Left(Rsrv(0).Fields(11).Value, 9) Or PrevVl = "" Or Avol <> Rsrv(0).Fields(7).Value Then
                        ' The finished group is emitted only if it has non-zero earnings,
                        ' allowance or arrears amounts, a SumApol total, or a row with no
                        ' movement. Otherwise it is silently dropped.
                        If PrevVl <> "" And ((Esums(0) + Esums(6) + Esums(7) + Aapod(0) + Aapod(1) + Aapod(2) + Aapod(3) + Aapod(4) + Aapod(5) + Aapod(6)) <> 0 Or Asums(0) <> 0 Or EndOfFil = True) Then
                            PrtErg(Prt, Rsrv, ApodTyp, ErgNo, EntSums, Ysums, Esums, Osums, Asums, Sums, Etos, Mon, Enomos, Aapod, AtamEisf, Afmy, AeisfAll, Aetos)
                        End If
                        EndOfFil = False
                        PrevVl = Strings.Left(Rsrv(0).Fields(11).Value, 9)
                        Avol = Rsrv(0).Fields(7).Value
                    End If
                    ' AndAlso keeps a null Kmonth from being compared. A null or zero month means
                    ' the employee has no movement for the period, which can only come from the
                    ' left-join query.
                    If Not IsDBNull(Rsrv(0).Fields(0).Value) AndAlso Rsrv(0).Fields(0).Value <> 0 Then
                        PrtKin.Ccode = Rsrv(0).Fields(2).Value
                        PrtKin.Ecode = Rsrv(0).Fields(3).Value
                        PrtKin.Ketos = Etos
                        PrtKin.Kmonth = Mon
                        PrtKin.Kapod = Rsrv(0).Fields(1).Value
                        LoadKinKin(PrtKin, False, False, True, False, False, False, False, False)
                        CalcKinSums(PrtKin)
                        ' Rows with Kapod 5 are summed by SumApol into Asums. All other Kapod
                        ' values go to SumOne.
                        If Rsrv(0).Fields(1).Value <> 5 Then
                            SumOne(PrtKin, Rsrv, ErgNo, EntSums, Esums, Enomos, Aapod, AtamEisf, Afmy, AeisfAll, Aetos)
                        Else
                            SumApol(Rsrv, PrtKin, ErgNo, EntSums, Asums)
                        End If
                    Else
                        EndOfFil = True
                    End If
                    Rsrv(0).MoveNext()
                Loop Until Rsrv(0).EOF
                ' The last group has no following key change, so it is emitted here under the same
                ' condition.
                If (Esums(0) + Esums(6) + Esums(7) + Aapod(0) + Aapod(1) + Aapod(2) + Aapod(3) + Aapod(4) + Aapod(5) + Aapod(6)) <> 0 Or Asums(0) <> 0 Or EndOfFil = True Then
                    PrtErg(Prt, Rsrv, ApodTyp, ErgNo, EntSums, Ysums, Esums, Osums, Asums, Sums, Etos, Mon, Enomos, Aapod, AtamEisf, Afmy, AeisfAll, Aetos)
                End If
            End If

            ' PrtTot acts only in screen mode, printing the Ysums grand total.
            PrtTot(Prt, Ysums, ErgNo)

            If ErgNo >= 2 Then
                FileClose(1)
                ' Shell waits for 7za to finish before Transfer uses the .zip.
                Shell("""" & My.Application.Info.DirectoryPath & "\7za"" a """ & FlExtName & ".zip"" """ & FlExtName & """", AppWinStyle.Hide, True)
                ' LbEktyp.CompCode is set before Transfer so the send dialog knows the company.
                LbEktyp.CompCode = Ccode
                Transfer(Rsrv, Etos, Mon, ErgNo)
            End If
        Else
            ' With no rows at all, file modes still produce a file holding only the header
            ' records.
            If ErgNo >= 2 Then
                WrtZero(Rsrv, Ccode, Etos, Mon, EntSums, ErgNo)
            End If
        End If
        GoTo ExitProc

PrintErr:
        MsgBox(Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
        Resume Next

ExitProc:
        ' Closing Rsrv(0) here also covers the early exit from the Eafm check, where the recordset
        ' was left open.
        Rsrv(0).Close()
        Rsvol = Nothing
        On Error GoTo 0

    End Sub
    ''' <summary>
    ''' Adjusts one group's sums using the ErgPlhr amounts of every employee in the company whose
    ''' Eafm shares the group's first nine characters. Sums receives the PproPlhr breakdown, which
    ''' PrtErg emits as type 06, and in pass 0 the result is also added to EntSums.
    ''' </summary>
    Private Sub GetPlhr(ByRef Rslt As Recordset(), ByVal ErgNo As Byte, ByRef EntSums(,) As Integer, ByVal Etos As Integer, ByVal Month As Byte, ByRef Esums() As Integer, ByRef Sums() As Integer)

        Sums(0) = 0 : Sums(1) = 0 : Sums(2) = 0 : Sums(3) = 0 : Sums(4) = 0 : Sums(5) = 0 : Sums(6) = 0
        ' Both ErgPlhr queries read the company code and Eafm from the current Rslt(0) row, so
        ' PrtErg must already have stepped back onto the group's last row.
        Rslt(1).Open("Select Sum(Pplhr) From ErgPlhr Where Ccode='" & Replace(Convert.ToString(Rslt(0).Fields(2).Value), "'", "''") & "' And Petos=" & Etos & " And Pmon=" & Month & " And Ecode In (Select Ecode From Ergaz Where Ccode='" & Replace(Convert.ToString(Rslt(0).Fields(2).Value), "'", "''") & "' And Left(Eafm,9)='" & Replace(Strings.Left(Rslt(0).Fields(11).Value, 9), "'", "''") & "')", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
        If Rslt(1).RecordCount > 0 And Not IsDBNull(Rslt(1).Fields(0).Value) Then
            If Rslt(1).Fields(0).Value > 0 Then
                ' When the paid amount Plhr is below the net PositAl, Esums(0) is cut so that the
                ' net equals Plhr. Slots 2 to 5 shrink in the same proportion. Example: Esums 0 to
                ' 5 of 10000, 1000, 500, 0, 0 and 500 give PositAl 8000. With Plhr 6000 the ratio
                ' is 0.25, so slots 2 and 5 each lose 125 and Esums(0) becomes 7750, leaving a net
                ' of 6000.
                If Rslt(1).Fields(0).Value > 1 Then
                    Dim PositAl As Integer
                    Dim Plhr As Integer
                    PositAl = Esums(0) - Esums(1) - Esums(2) - Esums(3) - Esums(4) - Esums(5)
                    Plhr = Rslt(1).Fields(0).Value
                    Select Case Plhr
                        Case Is < PositAl
                            Esums(0) = Esums(0) - (PositAl - Plhr + RoundNum(Esums(2) * ((PositAl - Plhr) / PositAl), 0) + RoundNum(Esums(3) * ((PositAl - Plhr) / PositAl), 0) + RoundNum(Esums(4) * ((PositAl - Plhr) / PositAl), 0) + RoundNum(Esums(5) * ((PositAl - Plhr) / PositAl), 0))
                            Esums(2) = Esums(2) - RoundNum(Esums(2) * ((PositAl - Plhr) / PositAl), 0)
                            Esums(3) = Esums(3) - RoundNum(Esums(3) * ((PositAl - Plhr) / PositAl), 0)
                            Esums(4) = Esums(4) - RoundNum(Esums(4) * ((PositAl - Plhr) / PositAl), 0)
                            Esums(5) = Esums(5) - RoundNum(Esums(5) * ((PositAl - Plhr) / PositAl), 0)
                        Case Else
                            If PositAl <> 0 Then
                                Sums(0) = Plhr - PositAl
                            Else
                                Sums(0) = Plhr
                            End If
                    End Select
                Else
                    ' A positive sum that is not above 1 clears slots 0 to 5, so the group's main
                    ' line shows nothing and PrtErg emits the full Osums amounts as type 07.
                    Esums(0) = 0 : Esums(1) = 0 : Esums(2) = 0 : Esums(3) = 0 : Esums(4) = 0 : Esums(5) = 0
                End If
            End If
        End If
        Rslt(1).Close()

        Sums(0) = 0 : Sums(1) = 0 : Sums(2) = 0 : Sums(3) = 0 : Sums(4) = 0 : Sums(5) = 0 : Sums(6) = 0
        Rslt(1).Open("Select Sum(PproPlhr) From ErgPlhr Where Ccode='" & Replace(Convert.ToString(Rslt(0).Fields(2).Value), "'", "''") & "' And Petos=" & Etos & " And Pmon=" & Month & " And Ecode In (Select Ecode From Ergaz Where Ccode='" & Replace(Convert.ToString(Rslt(0).Fields(2).Value), "'", "''") & "' And Left(Eafm,9)='" & Replace(Strings.Left(Rslt(0).Fields(11).Value, 9), "'", "''") & "')", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
        If Rslt(1).RecordCount > 0 And Not IsDBNull(Rslt(1).Fields(0).Value) Then
            ' CalcAllPrev fills Sums from the PproPlhr total. Slot 3 is then taken out of slot 0,
            ' and slots 3 to 6 are cleared.
            If Rslt(1).Fields(0).Value > 0 Then LbEktyp.CalcAllPrev(Rslt(0).Fields(2).Value, Strings.Left(Rslt(0).Fields(11).Value, 9), Etos, 0, Rslt(1).Fields(0).Value, Sums)
            Sums(0) = Sums(0) - Sums(3)
            Sums(3) = 0 : Sums(4) = 0 : Sums(5) = 0 : Sums(6) = 0
        End If
        Rslt(1).Close()

        ' Only the totals pass adds these amounts to EntSums, in the same cells SumOne uses for
        ' employees whose EypalOrom is not 4.
        If ErgNo = 0 Then
            EntSums(1, 0) = EntSums(1, 0) + Sums(0)
            EntSums(3, 10) = EntSums(3, 10) + Sums(1)
            EntSums(1, 1) = EntSums(1, 1) + Sums(3)
            EntSums(1, 7) = EntSums(1, 7) + Sums(4)
        End If

        Return

    End Sub

    ''' <summary>
    ''' Emits one finished group. It first moves Rslt(0) back onto the group's last row and adds the
    ''' group to Ysums. It then calls GetPlhr and writes up to four kinds of line (main, 07, 37 and
    ''' 06) through PrtOne or WrtOne. Finally it clears the group accumulators and moves forward
    ''' again.
    ''' </summary>
    Private Sub PrtErg(ByRef Prt As Lbprint, ByRef Rslt As Recordset(), ByRef ApodTyp As String, ByVal ErgNo As Byte, ByRef EntSums(,) As Integer, ByRef Ysums() As Integer, ByRef Esums() As Integer, ByRef Osums() As Integer, ByRef Asums() As Integer, ByRef Sums() As Integer, ByVal Etos As Integer, ByVal Month As Byte, ByRef Enomos As String, ByRef Aapod() As Integer, ByRef AtamEisf() As Integer, ByRef Afmy() As Integer, ByRef AeisfAll() As Integer, ByRef Aetos() As Short)

        Dim Ir As Integer

        ' The cursor is already on the next group's first row, or at EOF, so this step back makes
        ' every Fields read describe the group being closed. The MoveNext at the end restores the
        ' position for the caller's loop.
        If Rslt(0).EOF Then Rslt(0).MoveLast() Else Rslt(0).MovePrevious()
        ' Employee contributions in Esums(1) are split in proportion to slots 0, 6 and 7. Example:
        ' slots of 8000, 1000 and 1000 with contributions of 500 give Esums(9) 50, Esums(10) 50
        ' and Esums(1) 400.
        If Esums(0) <> 0 And (Esums(6) + Esums(7)) <> 0 Then
            Esums(9) = RoundNum(Esums(1) * (Esums(6) / (Esums(0) + Esums(6) + Esums(7))), 0)
            Esums(10) = RoundNum(Esums(1) * (Esums(7) / (Esums(0) + Esums(6) + Esums(7))), 0)
            Esums(1) = Esums(1) - Esums(9) - Esums(10)
        End If
        ' Ysums gathers the grand totals that PrtTot prints: gross in 0, contributions in 1, tax
        ' in 2, the two stamp-type sums in 3 and 4, and KeisfAll in 5.
        For Ir = 0 To 5
            Ysums(Ir) = Ysums(Ir) + Esums(Ir) + Asums(Ir)
        Next Ir
        Ysums(0) = Ysums(0) + Esums(6) + Esums(7)
        Ysums(2) = Ysums(2) + Esums(8)
        Ysums(0) = Ysums(0) + Aapod(0) + Aapod(1) + Aapod(2) + Aapod(3) + Aapod(4) + Aapod(5) + Aapod(6)
        Ysums(1) = Ysums(1) + AtamEisf(0) + AtamEisf(1) + AtamEisf(2) + AtamEisf(3) + AtamEisf(4) + AtamEisf(5) + AtamEisf(6) + Esums(9) + Esums(10)
        Ysums(2) = Ysums(2) + Afmy(0) + Afmy(1) + Afmy(2) + Afmy(3) + Afmy(4) + Afmy(5) + Afmy(6)
        Ysums(5) = Ysums(5) + AeisfAll(0) + AeisfAll(1) + AeisfAll(2) + AeisfAll(3) + AeisfAll(4) + AeisfAll(5) + AeisfAll(6)
        ' Osums keeps slots 0 to 5 before GetPlhr may reduce them. Any amount GetPlhr removes is
        ' emitted later as a separate type 07 line.
        Osums(0) = Esums(0) : Osums(1) = Esums(1) : Osums(2) = Esums(2) : Osums(3) = Esums(3) : Osums(4) = Esums(4) : Osums(5) = Esums(5)
        GetPlhr(Rslt, ErgNo, EntSums, Etos, Month, Esums, Sums)

        Ysums(0) = Ysums(0) + Sums(0)
        Ysums(1) = Ysums(1) + Sums(1)
        Ysums(2) = Ysums(2) + Sums(3)
        Ysums(5) = Ysums(5) + Sums(4)
        Ysums(3) = Ysums(3) + Sums(5)
        Ysums(4) = Ysums(4) + Sums(6)

        ' The main line is emitted if any earnings or arrears remain, or if the row's Kapod reads
        ' as 9. Val of an empty string joined to a null gives 0.
        If (Esums(0) + Esums(6) + Esums(7) + Aapod(0) + Aapod(1) + Aapod(2) + Aapod(3) + Aapod(4) + Aapod(5) + Aapod(6)) <> 0 Or Val("" & Rslt(0).Fields(1).Value) = 9 Then
            ' Maps EapodType2 values 1 to 11 to two-digit type codes. Any other value leaves
            ' ApodTyp as it was from the previous group, because the variable lives in
            ' CalcProsMonth.
            Select Case Rslt(0).Fields(7).Value
                Case 1
                    ApodTyp = "01"
                Case 2
                    ApodTyp = "04"
                Case 3
                    ApodTyp = "05"
                Case 4
                    ApodTyp = "08"
                Case 5
                    ApodTyp = "09"
                Case 6
                    ApodTyp = "10"
                Case 7
                    ApodTyp = "11"
                Case 8
                    ApodTyp = "16"
                Case 9
                    ApodTyp = "03"
                Case 10
                    ApodTyp = "56"
                Case 11
                    ApodTyp = "57"
            End Select
            If ErgNo = 1 Then
                PrtOne(Prt, Rslt, Esums, ApodTyp, ErgNo, Aapod, AtamEisf, Afmy, AeisfAll, Aetos)
            Else
                WrtOne(Rslt, ErgNo, Esums, ApodTyp, Enomos, Aapod, AtamEisf, Afmy, AeisfAll, Aetos)
            End If
        End If

        ' Example: if Esums(0) was 10000 and GetPlhr left 7750, the type 07 line carries 2250 and
        ' the matching differences of slots 1 to 5.
        If Osums(0) <> Esums(0) Then
            Esums(0) = Osums(0) - Esums(0)
            Esums(1) = Osums(1) - Esums(1)
            Esums(2) = Osums(2) - Esums(2)
            Esums(3) = Osums(3) - Esums(3)
            Esums(4) = Osums(4) - Esums(4)
            Esums(5) = Osums(5) - Esums(5)
            ApodTyp = "07"
            If ErgNo = 1 Then
                PrtOne(Prt, Rslt, Esums, ApodTyp, ErgNo, Aapod, AtamEisf, Afmy, AeisfAll, Aetos)
            Else
                WrtOne(Rslt, ErgNo, Esums, ApodTyp, Enomos, Aapod, AtamEisf, Afmy, AeisfAll, Aetos)
            End If
        End If
        ' The SumApol amounts are copied into Esums and emitted as type 37.
        If Asums(0) <> 0 Then
            Esums(0) = Asums(0)
            Esums(1) = Asums(1)
            Esums(2) = Asums(2)
            Esums(3) = Asums(3)
            Esums(4) = Asums(4)
            Esums(5) = Asums(5)
            ApodTyp = "37"
            If ErgNo = 1 Then
                PrtOne(Prt, Rslt, Esums, ApodTyp, ErgNo, Aapod, AtamEisf, Afmy, AeisfAll, Aetos)
            Else
                WrtOne(Rslt, ErgNo, Esums, ApodTyp, Enomos, Aapod, AtamEisf, Afmy, AeisfAll, Aetos)
            End If
        End If
        ' The GetPlhr breakdown is moved into Esums in the same slot order that was used when
        ' adding Sums to Ysums, then emitted as type 06.
        If Sums(0) <> 0 Then
            Esums(0) = Sums(0)
            Esums(1) = Sums(1)
            Esums(2) = Sums(3)
            Esums(5) = Sums(4)
            Esums(3) = Sums(5)
            Esums(4) = Sums(6)
            ApodTyp = "06"
            If ErgNo = 1 Then
                PrtOne(Prt, Rslt, Esums, ApodTyp, ErgNo, Aapod, AtamEisf, Afmy, AeisfAll, Aetos)
            Else
                WrtOne(Rslt, ErgNo, Esums, ApodTyp, Enomos, Aapod, AtamEisf, Afmy, AeisfAll, Aetos)
            End If
        End If

        ' Clears the per-group accumulators so the next group starts from zero. Ysums and EntSums
        ' are left alone.
        For Ir = 0 To 10
            Esums(Ir) = 0
            If Ir <= 5 Then Asums(Ir) = 0
            If Ir <= 6 Then Aapod(Ir) = 0 : AtamEisf(Ir) = 0 : Afmy(Ir) = 0 : AeisfAll(Ir) = 0 : Aetos(Ir) = 0
        Next Ir

        Rslt(0).MoveNext()
        Return

    End Sub

    ''' <summary>
    ''' Adds one movement row to the current group. In pass 0 it also adds the company totals.
    ''' Normal earnings go to Esums. For Kapod 8, amounts found in the Deyar table are spread into
    ''' the seven Aapod slots instead of Esums slots 1 to 5.
    ''' </summary>
    Private Sub SumOne(ByRef PrtKin As Lbprog.Kinrec, ByRef Rslt As Recordset(), ByVal ErgNo As Byte, ByRef EntSums(,) As Integer, ByRef Esums() As Integer, ByRef Enomos As String, ByRef Aapod() As Integer, ByRef AtamEisf() As Integer, ByRef Afmy() As Integer, ByRef AeisfAll() As Integer, ByRef Aetos() As Short)

        Dim Pgen As Integer, Anad As Boolean
        Dim Ir As Short

        ' Totals pass only: employees whose EypalOrom is 4 go to EntSums row 0, which also takes
        ' the stamp sums, and all others go to row 1.
        If ErgNo = 0 Then
            If Rslt(0).Fields(4).Value <> 4 Then
                EntSums(1, 0) = EntSums(1, 0) + PrtKin.Sapod
                EntSums(1, 1) = EntSums(1, 1) + PrtKin.Kfmy(0) + PrtKin.Kfmy(1)
                EntSums(1, 7) = EntSums(1, 7) + PrtKin.KeisfAll
            Else
                EntSums(0, 0) = EntSums(0, 0) + PrtKin.Sapod
                EntSums(0, 1) = EntSums(0, 1) + PrtKin.Kfmy(0) + PrtKin.Kfmy(1)
                EntSums(0, 7) = EntSums(0, 7) + PrtKin.KeisfAll
                EntSums(0, 2) = EntSums(0, 2) + PrtKin.KergazXart + PrtKin.KergodXart
                EntSums(0, 3) = EntSums(0, 3) + PrtKin.KergazOga + PrtKin.KergodOga
            End If
            ' Allowances that carry no tax flag (KepFmy 0) and whose Epi row has EpBeb 0 are taken
            ' back out of the gross total. Codes with no Epi row are left in.
            For Ir = 0 To 4
                If PrtKin.KepFmy(Ir) = 0 Then
                    Rslt(1).Open("Select EpBeb From Epi Where Epcode='" & Replace(PrtKin.KepidCod(Ir), "'", "''") & "'", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
                    If Rslt(1).RecordCount > 0 Then
                        If Rslt(1).Fields(0).Value = 0 Then
                            If Rslt(0).Fields(4).Value <> 4 Then
                                EntSums(1, 0) = EntSums(1, 0) - PrtKin.KepidAxia(Ir)
                            Else
                                EntSums(0, 0) = EntSums(0, 0) - PrtKin.KepidAxia(Ir)
                            End If
                        End If
                    End If
                    Rslt(1).Close()
                End If
            Next
            ' Contributions count only for the twelve slots where KtamEpag is not 1 and Kcalc is
            ' 0. Keee, and Kmee when Itsmede is 1, are then deducted. SumOne and the arrears block
            ' below use the same rule.
            For Ir = 0 To 11
                If PrtKin.KtamEpag(Ir) <> 1 And PrtKin.Kcalc(Ir) = 0 Then
                    EntSums(3, 10) = EntSums(3, 10) + PrtKin.KergazAx(Ir, 0) + PrtKin.KergazAx(Ir, 1)
                End If
            Next
            EntSums(3, 10) = EntSums(3, 10) - PrtKin.Keee - IIf(PrtKin.Itsmede = 1, PrtKin.Kmee(0) + PrtKin.Kmee(1), 0)
        End If
       ' Keeps Esums(6) from before this row, so the reduction further down scales only this row's
       ' share and not the whole group's.
       Dim Esums6Prev As Integer = Esums(6)
       ' Kapod 8 rows add to slots 0, 1, 6 and 7 here only when KanEt(1) equals the movement year.
       ' Every other Kapod always adds.
       If PrtKin.Kapod <> 8 Or PrtKin.KanEt(1) = PrtKin.Ketos Then
            Esums(0) = Esums(0) + PrtKin.Sapod - PrtKin.SnoTakt
            Esums(7) = Esums(7) + PrtKin.SnoTakt
            For Ir = 0 To 11
                If PrtKin.KtamEpag(Ir) <> 1 And PrtKin.Kcalc(Ir) = 0 Then
                    Esums(1) = Esums(1) + PrtKin.KergazAx(Ir, 0) + PrtKin.KergazAx(Ir, 1)
                End If
                If Ir <= 4 Then
                    ' For an untaxed allowance with a code, EpBeb 1 adds its amount to Esums(6)
                    ' when Ktakt flags it and records EpNomos. Otherwise the amount is taken out
                    ' of Esums(7). When Ktakt flags it, the amount also leaves Esums(0), so a
                    ' flagged EpBeb 1 allowance moves from slot 0 to slot 6.
                    If PrtKin.KepFmy(Ir) = 0 And Trim(PrtKin.KepidCod(Ir)) <> "" Then
                        Rslt(1).Open("Select EpNomos,EpBeb From Epi Where Epcode='" & Replace(PrtKin.KepidCod(Ir), "'", "''") & "'", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
                        If Rslt(1).RecordCount > 0 Then
                            If Rslt(1).Fields(1).Value = 1 Then
                                If PrtKin.Ktakt(12 + Ir) = 1 Then
                                    Esums(6) = Esums(6) + PrtKin.KepidAxia(Ir)
                                End If
                                ' Enomos ends up holding the EpNomos of the last such allowance
                                ' found, and WrtOne writes it on the slot 6 line.
                                Enomos = Rslt(1).Fields(0).Value
                            Else
                                Esums(7) = Esums(7) - PrtKin.KepidAxia(Ir)
                            End If
                        End If
                        Rslt(1).Close()
                        If PrtKin.Ktakt(12 + Ir) = 1 Then
                            Esums(0) = Esums(0) - PrtKin.KepidAxia(Ir)
                        End If
                    End If
                End If
            Next
        End If

        Anad = False
        ' The arrears slots are cleared before the search, so a Kapod 8 row with no Deyar match
        ' contributes nothing to them.
        If PrtKin.Kapod = 8 Then
            For Ir = 0 To 6
                Aapod(Ir) = 0 : AtamEisf(Ir) = 0 : Afmy(Ir) = 0 : AeisfAll(Ir) = 0 : Aetos(Ir) = 0
            Next Ir
            ' The first Deyar row matching the trimmed Eafm and the movement month supplies the
            ' seven arrears amounts and their years. The mismatch message against Kanadrom appears
            ' only in the output pass.
            For Ir = 0 To 999
                If Deyar.Eafm(Ir) = Trim(Rslt(0).Fields(11).Value) And Deyar.Eperiod(Ir) = PrtKin.Kmonth Then
                    Aapod(0) = Deyar.Eapod(Ir, 0) : Aetos(0) = Deyar.Etos(0)
                    Aapod(1) = Deyar.Eapod(Ir, 1) : Aetos(1) = Deyar.Etos(1)
                    Aapod(2) = Deyar.Eapod(Ir, 2) : Aetos(2) = Deyar.Etos(2)
                    Aapod(3) = Deyar.Eapod(Ir, 3) : Aetos(3) = Deyar.Etos(3)
                    Aapod(4) = Deyar.Eapod(Ir, 4) : Aetos(4) = Deyar.Etos(4)
                    Aapod(5) = Deyar.Eapod(Ir, 5) : Aetos(5) = Deyar.Etos(5)
                    Aapod(6) = Deyar.Eapod(Ir, 6) : Aetos(6) = Deyar.Etos(6)
                    If (Aapod(0) + Aapod(1) + Aapod(2) + Aapod(3) + Aapod(4) + Aapod(5) + Aapod(6)) <> PrtKin.Kanadrom And ErgNo <> 0 Then
                        MsgBox("Υπάρχει διαφορά μεταξύ αναλυσης αναδρομικών και αναδρομικών στην κίνηση.( Εργαζόμενος:" & PrtKin.Ecode & " Αναλυση=" & Format(((Aapod(0) + Aapod(1) + Aapod(2) + Aapod(3) + Aapod(4) + Aapod(5) + Aapod(6)) / 100), "#####0.00") & " Κίνηση:" & Format((PrtKin.Kanadrom / 100), "#####0.00"), MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
                    End If
                    Anad = True
                    Exit For
                End If
            Next Ir
            ' Total contributions for the row, by the same rule as above, are spread over the
            ' seven periods in proportion to each Aapod amount over Sapod. Tax Kfmy(0) and
            ' KeisfAll are spread the same way.
            If Anad Then
                For Ir = 0 To 11
                    If PrtKin.KtamEpag(Ir) <> 1 And PrtKin.Kcalc(Ir) = 0 Then
                        AtamEisf(0) = AtamEisf(0) + PrtKin.KergazAx(Ir, 0) + PrtKin.KergazAx(Ir, 1)
                    End If
                Next
                AtamEisf(0) = AtamEisf(0) - PrtKin.Keee - IIf(PrtKin.Itsmede = 1, PrtKin.Kmee(0) + PrtKin.Kmee(1), 0)
                AtamEisf(1) = AtamEisf(0)
                AtamEisf(2) = AtamEisf(0)
                AtamEisf(3) = AtamEisf(0)
                AtamEisf(4) = AtamEisf(0)
                AtamEisf(5) = AtamEisf(0)
                AtamEisf(6) = AtamEisf(0)
                Pgen = AtamEisf(0)
                For Ir = 0 To 6
                    AtamEisf(Ir) = RoundNum(AtamEisf(Ir) * (Aapod(Ir) / PrtKin.Sapod), 0)
                    Afmy(Ir) = RoundNum(PrtKin.Kfmy(0) * (Aapod(Ir) / PrtKin.Sapod), 0)
                    AeisfAll(Ir) = RoundNum(PrtKin.KeisfAll * (Aapod(Ir) / PrtKin.Sapod), 0)
                Next
                ' Rounding can leave the parts short of the total, and the difference goes to the
                ' first non-zero part. Example: Sapod 3000, Aapod of 1000, 1000 and 1000, and Pgen
                ' 100 give parts of 33 each. The sum is 99, so slot 0 becomes 34.
                If (AtamEisf(0) + AtamEisf(1) + AtamEisf(2) + AtamEisf(3) + AtamEisf(4) + AtamEisf(5) + AtamEisf(6)) <> Pgen Then
                    For Ir = 0 To 6
                        If AtamEisf(Ir) <> 0 Then
                            AtamEisf(Ir) = AtamEisf(Ir) + (Pgen - AtamEisf(0) - AtamEisf(1) - AtamEisf(2) - AtamEisf(3) - AtamEisf(4) - AtamEisf(5) - AtamEisf(6))
                            Exit For
                        End If
                    Next
                End If
                If (Afmy(0) + Afmy(1) + Afmy(2) + Afmy(3) + Afmy(4) + Afmy(5) + Afmy(6)) <> PrtKin.Kfmy(0) Then
                    For Ir = 0 To 6
                        If Afmy(Ir) <> 0 Then
                            Afmy(Ir) = Afmy(Ir) + (PrtKin.Kfmy(0) - Afmy(0) - Afmy(1) - Afmy(2) - Afmy(3) - Afmy(4) - Afmy(5) - Afmy(6))
                            Exit For
                        End If
                    Next Ir
                End If
                If (AeisfAll(0) + AeisfAll(1) + AeisfAll(2) + AeisfAll(3) + AeisfAll(4) + AeisfAll(5) + AeisfAll(6)) <> PrtKin.KeisfAll Then
                    For Ir = 0 To 6
                        If AeisfAll(Ir) <> 0 Then
                            AeisfAll(Ir) = AeisfAll(Ir) + (PrtKin.KeisfAll - AeisfAll(0) - AeisfAll(1) - AeisfAll(2) - AeisfAll(3) - AeisfAll(4) - AeisfAll(5) - AeisfAll(6))
                            Exit For
                        End If
                    Next Ir
                End If
            End If
        End If
        ' Rows not handled as Deyar arrears add contributions, tax, stamp sums and KeisfAll to the
        ' group. Skrat is recomputed from the same contribution rule for the reduction check
        ' below.
        If (PrtKin.Kapod = 8 And Anad = False) Or PrtKin.Kapod <> 8 Then
            Esums(1) = Esums(1) - PrtKin.Keee - IIf(PrtKin.Itsmede = 1, PrtKin.Kmee(0) + PrtKin.Kmee(1), 0)
            PrtKin.Skrat = 0
            For Ir = 0 To 11
                If PrtKin.KtamEpag(Ir) <> 1 And PrtKin.Kcalc(Ir) = 0 Then
                    PrtKin.Skrat = PrtKin.Skrat + PrtKin.KergazAx(Ir, 0) + PrtKin.KergazAx(Ir, 1)
                End If
            Next
            PrtKin.Skrat = PrtKin.Skrat - PrtKin.Keee - IIf(PrtKin.Itsmede = 1, PrtKin.Kmee(0) + PrtKin.Kmee(1), 0)
            ' The reduction applies only when KposDec is non-zero and the Kapod and period fall in
            ' the ranges written here. Pgen is the row's gross less contributions.
            If PrtKin.KposDec <> 0 And ((PrtKin.Kapod = 0 Or PrtKin.Kapod = 6) And (PrtKin.Ketos = 2020 And PrtKin.Kmonth >= 6 And PrtKin.Kmonth <= 12 Or PrtKin.Ketos = 2021 And PrtKin.Kmonth <= 12 Or PrtKin.Ketos = 2022 And PrtKin.Kmonth <= 5) Or (PrtKin.Kapod >= 1 And PrtKin.Kapod <= 3)) Then
                Pgen = PrtKin.Sapod - PrtKin.Skrat
                ' The expression reduces to Pgen * KposMon/10000 * KposDec/10000. Example: Pgen
                ' 100000, KposMon 5000 and KposDec 2000 remove 10000. This record's share of
                ' Esums(6) is scaled by 1 - 0.5 * 0.2 = 0.9.
                EntSums(1, 0) = EntSums(1, 0) - RoundNum(Pgen - Pgen * ((10000 - PrtKin.KposMon) / 10000) - Pgen * (PrtKin.KposMon / 10000) * ((10000 - PrtKin.KposDec) / 10000), 0)
                Esums(0) = Esums(0) - RoundNum(Pgen - Pgen * ((10000 - PrtKin.KposMon) / 10000) - Pgen * (PrtKin.KposMon / 10000) * ((10000 - PrtKin.KposDec) / 10000), 0)
                Esums(6) = CInt(Esums6Prev + (Esums(6) - Esums6Prev) * ((10000 - PrtKin.KposMon) / 10000) + (Esums(6) - Esums6Prev) * (PrtKin.KposMon / 10000) * ((10000 - PrtKin.KposDec) / 10000))
            End If

            ' Kfmy(1) goes to Esums(8) when the row has a SnoTakt amount, and into the main tax
            ' slot otherwise. PrtOne and WrtOne print Esums(8) on the type 02 line.
            Esums(2) = Esums(2) + PrtKin.Kfmy(0)
            If PrtKin.SnoTakt <> 0 Then Esums(8) = Esums(8) + PrtKin.Kfmy(1) Else Esums(2) = Esums(2) + PrtKin.Kfmy(1)
            Esums(3) = Esums(3) + PrtKin.KergazXart + PrtKin.KergodXart
            Esums(4) = Esums(4) + PrtKin.KergazOga + PrtKin.KergodOga
            Esums(5) = Esums(5) + PrtKin.KeisfAll
        End If

    End Sub
    ''' <summary>
    ''' Sums one Kapod 5 row into Asums, which PrtErg emits as type 37. In pass 0 it also adds the
    ''' gross after tax to EntSums(1, 9) and the tax to EntSums(1, 10).
    ''' </summary>
    Private Sub SumApol(ByRef Rslt As Recordset(), ByRef PrtKin As Lbprog.Kinrec, ByVal ErgNo As Byte, ByRef EntSums(,) As Integer, ByRef Asums() As Integer)

        Dim Ir As Integer

        If ErgNo = 0 Then
            EntSums(1, 9) = EntSums(1, 9) + PrtKin.Sapod - PrtKin.Kfmy(0) - PrtKin.Kfmy(1)
            EntSums(1, 10) = EntSums(1, 10) + PrtKin.Kfmy(0) + PrtKin.Kfmy(1)
        End If
        ' Asums(1) is reset on every call, so these lines always carry zero contributions.
        Asums(1) = 0
        Asums(0) = Asums(0) + PrtKin.Sapod
        Asums(2) = Asums(2) + PrtKin.Kfmy(0) + PrtKin.Kfmy(1)
        Asums(3) = Asums(3) + PrtKin.KergazXart + PrtKin.KergodXart
        Asums(4) = Asums(4) + PrtKin.KergazOga + PrtKin.KergodOga
        Asums(5) = Asums(5) + PrtKin.KeisfAll
        ' As in SumOne, untaxed allowances whose Epi row has EpBeb 0 are taken out of the gross,
        ' both in Asums and in the company total.
        For Ir = 0 To 4
            If PrtKin.KepFmy(Ir) = 0 Then
                Rslt(1).Open("Select EpBeb From Epi Where Epcode='" & Replace(PrtKin.KepidCod(Ir), "'", "''") & "'", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
                If Rslt(1).RecordCount > 0 Then
                    If Rslt(1).Fields(0).Value = 0 Then
                        Asums(0) = Asums(0) - PrtKin.KepidAxia(Ir)
                        If ErgNo = 0 Then EntSums(1, 9) = EntSums(1, 9) - PrtKin.KepidAxia(Ir)
                    End If
                End If
                Rslt(1).Close()
            End If
        Next

    End Sub
    ''' <summary>
    ''' Screen mode only: prints a separator and one grand-total line with the same columns as
    ''' PrtOne. Net is computed as gross less contributions, and the last column adds the two stamp
    ''' sums.
    ''' </summary>
    Private Sub PrtTot(ByRef Prt As Lbprint, ByRef Ysums() As Integer, ByVal ErgNo As Byte)

        Dim Estr As String
        If ErgNo = 1 Then
            Prt.PutLine(Space(123) & "2^   ", "")
            Lin = "           Γενικά Σύνολα" & Space(34)
            ' Amounts are held in hundredths and divided by 100 for display. A value too wide for
            ' its column becomes asterisks. Example: Ysums(0) of 1234567890 formats to 11
            ' characters, so the 10-wide column shows ten asterisks.
            Estr = Format((Ysums(0) / 100), "######0.00") : If Len(Estr) > 10 Then Estr = StrDup(10, "*") Else Estr = Space(10 - Len(Estr)) & Estr
            Lin = Lin & Estr & " "
            Estr = Format((Ysums(1) / 100), "#####0.00") : If Len(Estr) > 9 Then Estr = StrDup(9, "*") Else Estr = Space(9 - Len(Estr)) & Estr
            Lin = Lin & Estr & " "
            Estr = Format(((Ysums(0) - Ysums(1)) / 100), "#####0.00") : If Len(Estr) > 10 Then Estr = StrDup(10, "*") Else Estr = Space(10 - Len(Estr)) & Estr
            Lin = Lin & Estr & " "
            Estr = Format((Ysums(2) / 100), "#####0.00") : If Len(Estr) > 9 Then Estr = StrDup(9, "*") Else Estr = Space(9 - Len(Estr)) & Estr
            Lin = Lin & Estr & " "
            Estr = Format((Ysums(5) / 100), "#####0.00") : If Len(Estr) > 9 Then Estr = StrDup(9, "*") Else Estr = Space(9 - Len(Estr)) & Estr
            Lin = Lin & Estr & " "
            Estr = Format(((Ysums(3) + Ysums(4)) / 100), "#####0.00") : If Len(Estr) > 9 Then Estr = StrDup(9, "*") Else Estr = Space(9 - Len(Estr)) & Estr
            Lin = Lin & Estr & "   "
            Prt.PutLine(Lin & "2#   ", "")
        End If

    End Sub
    ''' <summary>
    ''' Screen mode only: writes the group's lines to Prt from the current Rslt(0) row. These are
    ''' the main line, a type 48 line for Esums(6), a type 02 line for Esums(7) and one type 20 line
    ''' for each non-zero arrears slot.
    ''' </summary>
    Private Sub PrtOne(ByRef Prt As Lbprint, ByRef Rslt As Recordset(), ByRef Esums() As Integer, ByVal ApodTyp As String, ByVal ErgNo As Byte, ByVal Aapod() As Integer, ByVal AtamEisf() As Integer, ByVal Afmy() As Integer, ByVal AeisfAll() As Integer, ByVal Aetos() As Short)

        Dim Estr As String
        Dim Ir As Byte

        If ErgNo = 1 Then
            ' The main line needs non-zero earnings or a Kapod reading 9, the same test PrtErg
            ' uses.
            If Esums(0) <> 0 Or Val("" & Rslt(0).Fields(1).Value) = 9 Then
                ' Columns are the employee code in 11, the surname cut to 25 in 26, the first name
                ' cut to 10 in 11 and Eafm cut to 9 in 10, then the amount columns.
                Lin = Rslt(0).Fields(3).Value & Space(11 - Len(Rslt(0).Fields(3).Value))
                Lin = Lin & Strings.Left(Rslt(0).Fields(8).Value, 25) & Space(26 - Len(Strings.Left(Rslt(0).Fields(8).Value, 25)))
                Lin = Lin & Strings.Left(Rslt(0).Fields(9).Value, 10) & Space(11 - Len(Strings.Left(Rslt(0).Fields(9).Value, 10)))
                Lin = Lin & Mid(Rslt(0).Fields(11).Value, 1, 9) & Space(10 - Len(Mid(Rslt(0).Fields(11).Value, 1, 9)))
                Estr = Format((Esums(0) / 100), "######0.00") : If Len(Estr) > 10 Then Estr = StrDup(10, "*") Else Estr = Space(10 - Len(Estr)) & Estr
                Lin = Lin & Estr & " "
                Estr = Format((Esums(1) / 100), "#####0.00") : If Len(Estr) > 9 Then Estr = StrDup(9, "*") Else Estr = Space(9 - Len(Estr)) & Estr
                Lin = Lin & Estr & " "
                Estr = Format(((Esums(0) - Esums(1)) / 100), "#####0.00") : If Len(Estr) > 10 Then Estr = StrDup(10, "*") Else Estr = Space(10 - Len(Estr)) & Estr
                Lin = Lin & Estr & " "
                Estr = Format((Esums(2) / 100), "#####0.00") : If Len(Estr) > 9 Then Estr = StrDup(9, "*") Else Estr = Space(9 - Len(Estr)) & Estr
                Lin = Lin & Estr & " "
                Estr = Format((Esums(5) / 100), "#####0.00") : If Len(Estr) > 9 Then Estr = StrDup(9, "*") Else Estr = Space(9 - Len(Estr)) & Estr
                Lin = Lin & Estr & " "
                Estr = Format(((Esums(3) + Esums(4)) / 100), "#####0.00") : If Len(Estr) > 9 Then Estr = StrDup(9, "*") Else Estr = Space(9 - Len(Estr)) & Estr
                Lin = Lin & Estr & " " & ApodTyp & " "
                ' The second PutLine argument carries the company code padded to 47, then the
                ' company code and employee code each padded to 10.
                Prt.PutLine(Lin & "2    ", Rslt(0).Fields(2).Value & Space(47 - Len(Rslt(0).Fields(2).Value)) & Rslt(0).Fields(2).Value & Space(10 - Len(Rslt(0).Fields(2).Value)) & Rslt(0).Fields(3).Value & Space(10 - Len(Rslt(0).Fields(3).Value)))
            End If
            If Esums(6) <> 0 Then
                Lin = Rslt(0).Fields(3).Value & Space(11 - Len(Rslt(0).Fields(3).Value))
                Lin = Lin & Strings.Left(Rslt(0).Fields(8).Value, 25) & Space(26 - Len(Strings.Left(Rslt(0).Fields(8).Value, 25)))
                Lin = Lin & Strings.Left(Rslt(0).Fields(9).Value, 10) & Space(11 - Len(Strings.Left(Rslt(0).Fields(9).Value, 10)))
                Lin = Lin & Mid(Rslt(0).Fields(11).Value, 1, 9) & Space(10 - Len(Mid(Rslt(0).Fields(11).Value, 1, 9)))
                Estr = Format((Esums(6) / 100), "######0.00") : If Len(Estr) > 10 Then Estr = StrDup(10, "*") Else Estr = Space(10 - Len(Estr)) & Estr
                Lin = Lin & Estr & " "
                ' When the group has no main earnings, the whole Esums(1) is shown against this
                ' line. Otherwise only the Esums(9) share that PrtErg split off is shown.
                If Esums(0) = 0 Then
                    Estr = Format((Esums(1) / 100), "#####0.00") : If Len(Estr) > 9 Then Estr = StrDup(9, "*") Else Estr = Space(9 - Len(Estr)) & Estr
                    Lin = Lin & Estr & " "
                    Estr = Format(((Esums(6) - Esums(1)) / 100), "#####0.00") : If Len(Estr) > 10 Then Estr = StrDup(10, "*") Else Estr = Space(10 - Len(Estr)) & Estr
                    Lin = Lin & Estr & " "
                Else
                    Estr = Format((Esums(9) / 100), "#####0.00") : If Len(Estr) > 9 Then Estr = StrDup(9, "*") Else Estr = Space(9 - Len(Estr)) & Estr
                    Lin = Lin & Estr & " "
                    Estr = Format(((Esums(6) - Esums(9)) / 100), "#####0.00") : If Len(Estr) > 10 Then Estr = StrDup(10, "*") Else Estr = Space(10 - Len(Estr)) & Estr
                    Lin = Lin & Estr & " "
                End If
                Lin = Lin & "     0,00      0,00      0,00"
                Lin = Lin & " 48 "
                Prt.PutLine(Lin & "2    ", Rslt(0).Fields(2).Value & Space(47 - Len(Rslt(0).Fields(2).Value)) & Rslt(0).Fields(2).Value & Space(10 - Len(Rslt(0).Fields(2).Value)) & Rslt(0).Fields(3).Value & Space(10 - Len(Rslt(0).Fields(3).Value)))
                ' Slots 6, 7 and 8 are cleared once printed, so later calls from the same PrtErg,
                ' for types 07, 37 and 06, do not print them again.
                Esums(6) = 0
            End If
            If Esums(7) <> 0 Then
                Lin = Rslt(0).Fields(3).Value & Space(11 - Len(Rslt(0).Fields(3).Value))
                Lin = Lin & Strings.Left(Rslt(0).Fields(8).Value, 25) & Space(26 - Len(Strings.Left(Rslt(0).Fields(8).Value, 25)))
                Lin = Lin & Strings.Left(Rslt(0).Fields(9).Value, 10) & Space(11 - Len(Strings.Left(Rslt(0).Fields(9).Value, 10)))
                Lin = Lin & Mid(Rslt(0).Fields(11).Value, 1, 9) & Space(10 - Len(Mid(Rslt(0).Fields(11).Value, 1, 9)))
                Estr = Format((Esums(7) / 100), "######0.00") : If Len(Estr) > 10 Then Estr = StrDup(10, "*") Else Estr = Space(10 - Len(Estr)) & Estr
                Lin = Lin & Estr & " "
                If Esums(0) = 0 Then
                    Estr = Format((Esums(1) / 100), "#####0.00") : If Len(Estr) > 9 Then Estr = StrDup(9, "*") Else Estr = Space(9 - Len(Estr)) & Estr
                    Lin = Lin & Estr & " "
                    Estr = Format(((Esums(7) - Esums(1)) / 100), "#####0.00") : If Len(Estr) > 10 Then Estr = StrDup(10, "*") Else Estr = Space(10 - Len(Estr)) & Estr
                    Lin = Lin & Estr & " "
                Else
                    Estr = Format((Esums(10) / 100), "#####0.00") : If Len(Estr) > 9 Then Estr = StrDup(9, "*") Else Estr = Space(9 - Len(Estr)) & Estr
                    Lin = Lin & Estr & " "
                    Estr = Format(((Esums(7) - Esums(10)) / 100), "#####0.00") : If Len(Estr) > 10 Then Estr = StrDup(10, "*") Else Estr = Space(10 - Len(Estr)) & Estr
                    Lin = Lin & Estr & " "
                End If
                Estr = Format((Esums(8) / 100), "#####0.00") : If Len(Estr) > 9 Then Estr = StrDup(9, "*") Else Estr = Space(9 - Len(Estr)) & Estr
                Lin = Lin & Estr & " "
                Lin = Lin & "     0,00      0,00"
                Lin = Lin & " 02 "
                Prt.PutLine(Lin & "2    ", Rslt(0).Fields(2).Value & Space(47 - Len(Rslt(0).Fields(2).Value)) & Rslt(0).Fields(2).Value & Space(10 - Len(Rslt(0).Fields(2).Value)) & Rslt(0).Fields(3).Value & Space(10 - Len(Rslt(0).Fields(3).Value)))
                Esums(7) = 0
                Esums(8) = 0
            End If
            ' Each non-zero arrears slot prints with its own contribution, tax and KeisfAll parts,
            ' as computed in SumOne.
            For Ir = 0 To 6
                If Aapod(Ir) <> 0 Then
                    Lin = Rslt(0).Fields(3).Value & Space(11 - Len(Rslt(0).Fields(3).Value))
                    Lin = Lin & Strings.Left(Rslt(0).Fields(8).Value, 25) & Space(26 - Len(Strings.Left(Rslt(0).Fields(8).Value, 25)))
                    Lin = Lin & Strings.Left(Rslt(0).Fields(9).Value, 10) & Space(11 - Len(Strings.Left(Rslt(0).Fields(9).Value, 10)))
                    Lin = Lin & Mid(Rslt(0).Fields(11).Value, 1, 9) & Space(10 - Len(Mid(Rslt(0).Fields(11).Value, 1, 9)))
                    Estr = Format((Aapod(Ir) / 100), "######0.00") : If Len(Estr) > 10 Then Estr = StrDup(10, "*") Else Estr = Space(10 - Len(Estr)) & Estr
                    Lin = Lin & Estr & " "
                    Estr = Format((AtamEisf(Ir) / 100), "#####0.00") : If Len(Estr) > 9 Then Estr = StrDup(9, "*") Else Estr = Space(9 - Len(Estr)) & Estr
                    Lin = Lin & Estr & " "
                    Estr = Format(((Aapod(Ir) - AtamEisf(Ir)) / 100), "#####0.00") : If Len(Estr) > 10 Then Estr = StrDup(10, "*") Else Estr = Space(10 - Len(Estr)) & Estr
                    Lin = Lin & Estr & " "
                    Estr = Format((Afmy(Ir) / 100), "#####0.00") : If Len(Estr) > 9 Then Estr = StrDup(9, "*") Else Estr = Space(9 - Len(Estr)) & Estr
                    Lin = Lin & Estr & " "
                    Estr = Format((AeisfAll(Ir) / 100), "#####0.00") : If Len(Estr) > 9 Then Estr = StrDup(9, "*") Else Estr = Space(9 - Len(Estr)) & Estr
                    Lin = Lin & Estr & " "
                    Estr = Format((0), "#####0.00") : If Len(Estr) > 9 Then Estr = StrDup(9, "*") Else Estr = Space(9 - Len(Estr)) & Estr
                    Lin = Lin & Estr & " 20 "
                    Prt.PutLine(Lin & "2    ", Rslt(0).Fields(2).Value & Space(47 - Len(Rslt(0).Fields(2).Value)) & Rslt(0).Fields(2).Value & Space(10 - Len(Rslt(0).Fields(2).Value)) & Rslt(0).Fields(3).Value & Space(10 - Len(Rslt(0).Fields(3).Value)))

                End If
            Next
        End If

    End Sub
    ''' <summary>
    ''' Appends a two-digit code to Lin from field 18 for years before the cutoff in the code, and
    ''' from field 22 otherwise. Values 0 to 13 become the value plus 1, padded with a zero, so 5
    ''' gives "06". Value 14 gives 16 and 15 gives 98. Values 16 to 26 add 3, so 20 gives 23. Value
    ''' 27 gives 99, and 28 to 30 add 4. Any other value appends nothing.
    ''' </summary>
    Private Sub FixMerApod(ByRef RstErg As Recordset, ByVal Etos As Short)
        Dim TestVl
        TestVl = IIf(Etos < 2020, RstErg.Fields(18).Value, RstErg.Fields(22).Value)
        If TestVl >= 0 AndAlso TestVl <= 13 Then
            Lin = Lin & StrDup(2 - Len(CStr(IIf(Etos < 2020, RstErg.Fields(18).Value, RstErg.Fields(22).Value) + 1)), "0") & CStr(IIf(Etos < 2020, RstErg.Fields(18).Value, RstErg.Fields(22).Value) + 1)
        ElseIf TestVl = 14 Then
            Lin = Lin & "16"
        ElseIf TestVl = 15 Then
            Lin = Lin & "98"
        ElseIf TestVl >= 16 AndAlso TestVl <= 26 Then
            Lin = Lin & IIf(Etos < 2020, RstErg.Fields(18).Value, RstErg.Fields(22).Value) + 3
        ElseIf TestVl = 27 Then
            Lin = Lin & "99"
        ElseIf TestVl >= 28 AndAlso TestVl <= 30 Then
            Lin = Lin & IIf(Etos < 2020, RstErg.Fields(18).Value, RstErg.Fields(22).Value) + 4
        End If
    End Sub
    ''' <summary>
    ''' File modes only: writes the same line kinds as PrtOne as type 3 records of 148 characters to
    ''' file number 1. Each amount is an integer in hundredths, zero-padded to a fixed width.
    ''' </summary>
    Private Sub WrtOne(ByRef Rslt As Recordset(), ByVal ErgNo As Byte, ByRef Esums() As Integer, ByVal ApodTyp As String, ByRef Enomos As String, ByVal Aapod() As Integer, ByVal AtamEisf() As Integer, ByVal Afmy() As Integer, ByVal AeisfAll() As Integer, ByVal Aetos() As Short)

        Dim Estr As String
        Dim Ir As Byte

        If ErgNo >= 2 Then
            ' The record starts with "3", Eafm (9) and a blank, surname (18), first name (9),
            ' father's name (3), Eamk (11), Etekna padded to 2 with zeros, and the type code.
            If Esums(0) <> 0 Or Val("" & Rslt(0).Fields(1).Value) = 9 Then
                Lin = "3" & Mid(Rslt(0).Fields(11).Value, 1, 9) & Space(9 - Len(Mid(Rslt(0).Fields(11).Value, 1, 9))) & " "
                Lin = Lin & Mid(Rslt(0).Fields(8).Value, 1, 18) & Space(18 - Len(Mid(Rslt(0).Fields(8).Value, 1, 18)))
                Lin = Lin & Mid(Rslt(0).Fields(9).Value, 1, 9) & Space(9 - Len(Mid(Rslt(0).Fields(9).Value, 1, 9)))
                Lin = Lin & Mid(Rslt(0).Fields(10).Value, 1, 3) & Space(3 - Len(Mid(Rslt(0).Fields(10).Value, 1, 3)))
                Lin = Lin & Rslt(0).Fields(5).Value & Space(11 - Len(Rslt(0).Fields(5).Value))
                Lin = Lin & StrDup(2 - Len(CStr(Rslt(0).Fields(6).Value)), "0") & CStr(Rslt(0).Fields(6).Value)
                Lin = Lin & ApodTyp
                ' Zero padding to a fixed width. For example, 123456 becomes "00000123456" in the
                ' 11-wide gross field.
                Estr = Format(Esums(0), "#########0") : Estr = StrDup(11 - Len(Estr), "0") & Estr
                Lin = Lin & Estr
                Estr = Format(Esums(1), "########0") : Estr = StrDup(10 - Len(Estr), "0") & Estr
                Lin = Lin & Estr
                Estr = Format(Esums(0) - Esums(1), "#########0") : Estr = StrDup(11 - Len(Estr), "0") & Estr
                Lin = Lin & Estr
                Lin = Lin & "0  0000000"
                Estr = Format(Esums(2), "########0") : Estr = StrDup(10 - Len(Estr), "0") & Estr
                Lin = Lin & Estr
                Estr = Format(Esums(5), "########0") : Estr = StrDup(10 - Len(Estr), "0") & Estr
                Lin = Lin & Estr
                Estr = Format(Esums(3), "#######0") : Estr = StrDup(9 - Len(Estr), "0") & Estr
                Lin = Lin & Estr
                Estr = Format(Esums(4), "######0") : Estr = StrDup(8 - Len(Estr), "0") & Estr
                Lin = Lin & Estr
                Lin = Lin & "0000"
                ' Every record is padded with blanks to 148 characters.
                Lin = Lin & Space(148 - Len(Lin))
                PrintLine(1, Lin)
            End If
            If Esums(6) <> 0 Then
                Lin = "3" & Mid(Rslt(0).Fields(11).Value, 1, 9) & Space(9 - Len(Mid(Rslt(0).Fields(11).Value, 1, 9))) & " "
                Lin = Lin & Mid(Rslt(0).Fields(8).Value, 1, 18) & Space(18 - Len(Mid(Rslt(0).Fields(8).Value, 1, 18)))
                Lin = Lin & Mid(Rslt(0).Fields(9).Value, 1, 9) & Space(9 - Len(Mid(Rslt(0).Fields(9).Value, 1, 9)))
                Lin = Lin & Mid(Rslt(0).Fields(10).Value, 1, 3) & Space(3 - Len(Mid(Rslt(0).Fields(10).Value, 1, 3)))
                Lin = Lin & Rslt(0).Fields(5).Value & Space(11 - Len(Rslt(0).Fields(5).Value))
                Lin = Lin & StrDup(2 - Len(CStr(Rslt(0).Fields(6).Value)), "0") & CStr(Rslt(0).Fields(6).Value)
                ' The type for the Esums(6) line depends on EypalOrom. Values 3 and 5 give "06"
                ' when EapodType2 is 11 and "10" otherwise, and any other value gives "48".
                If Rslt(0).Fields(4).Value <> 3 And Rslt(0).Fields(4).Value <> 5 Then
                    Lin = Lin & "48"
                Else
                    If Rslt(0).Fields(7).Value = 11 Then
                        Lin = Lin & "06"
                    Else
                        Lin = Lin & "10"
                    End If
                End If
                Estr = Format(Esums(6), "#########0") : Estr = StrDup(11 - Len(Estr), "0") & Estr
                Lin = Lin & Estr
                If Esums(0) = 0 Then
                    Estr = Format(Esums(1), "#########0") : Estr = StrDup(10 - Len(Estr), "0") & Estr
                    Lin = Lin & Estr
                    Estr = Format((Esums(6) - Esums(1)), "#########0") : Estr = StrDup(11 - Len(Estr), "0") & Estr
                    Lin = Lin & Estr
                Else
                    Estr = Format((Esums(9)), "#########0") : Estr = StrDup(10 - Len(Estr), "0") & Estr
                    Lin = Lin & Estr
                    Estr = Format((Esums(6) - Esums(9)), "#########0") : Estr = StrDup(11 - Len(Estr), "0") & Estr
                    Lin = Lin & Estr
                End If
                Lin = Lin & "0  0000000"
                Lin = Lin & StrDup(10, "0")
                Lin = Lin & StrDup(10, "0")
                ' Only for EypalOrom 3 or 5 are the stamp sums written on this line. The other
                ' values get zero fields and, after them, the first nine characters of Enomos.
                If Rslt(0).Fields(4).Value = 3 Or Rslt(0).Fields(4).Value = 5 Then
                    Estr = Format(Esums(3), "########0") : Estr = StrDup(9 - Len(Estr), "0") & Estr
                    Lin = Lin & Estr
                    Estr = Format(Esums(4), "#######0") : Estr = StrDup(8 - Len(Estr), "0") & Estr
                    Lin = Lin & Estr
                Else
                    Lin = Lin & StrDup(9, "0")
                    Lin = Lin & StrDup(8, "0")
                End If
                Lin = Lin & "0000"
                If Rslt(0).Fields(4).Value <> 3 And Rslt(0).Fields(4).Value <> 5 Then
                    Lin = Lin & Strings.Left(Enomos, 9)
                End If
                Lin = Lin & Space(148 - Len(Lin))
                PrintLine(1, Lin)
            End If
            ' Unlike PrtOne, Esums(6), (7) and (8) are cleared whether or not their lines were
            ' written.
            Esums(6) = 0
            If Esums(7) <> 0 Then
                Lin = "3" & Mid(Rslt(0).Fields(11).Value, 1, 9) & Space(9 - Len(Mid(Rslt(0).Fields(11).Value, 1, 9))) & " "
                Lin = Lin & Mid(Rslt(0).Fields(8).Value, 1, 18) & Space(18 - Len(Mid(Rslt(0).Fields(8).Value, 1, 18)))
                Lin = Lin & Mid(Rslt(0).Fields(9).Value, 1, 9) & Space(9 - Len(Mid(Rslt(0).Fields(9).Value, 1, 9)))
                Lin = Lin & Mid(Rslt(0).Fields(10).Value, 1, 3) & Space(3 - Len(Mid(Rslt(0).Fields(10).Value, 1, 3)))
                Lin = Lin & Rslt(0).Fields(5).Value & Space(11 - Len(Rslt(0).Fields(5).Value))
                Lin = Lin & StrDup(2 - Len(CStr(Rslt(0).Fields(6).Value)), "0") & CStr(Rslt(0).Fields(6).Value)
                Lin = Lin & "02"
                Estr = Format(Esums(7), "#########0") : Estr = StrDup(11 - Len(Estr), "0") & Estr
                Lin = Lin & Estr
                If Esums(0) = 0 Then
                    Estr = Format(Esums(1), "#########0") : Estr = StrDup(10 - Len(Estr), "0") & Estr
                    Lin = Lin & Estr
                    Estr = Format((Esums(7) - Esums(1)), "#########0") : Estr = StrDup(11 - Len(Estr), "0") & Estr
                    Lin = Lin & Estr
                Else
                    Estr = Format((Esums(10)), "#########0") : Estr = StrDup(10 - Len(Estr), "0") & Estr
                    Lin = Lin & Estr
                    Estr = Format((Esums(7) - Esums(10)), "#########0") : Estr = StrDup(11 - Len(Estr), "0") & Estr
                    Lin = Lin & Estr
                End If
                Lin = Lin & "0  0000000"
                Estr = Format((Esums(8)), "#########0") : Estr = StrDup(10 - Len(Estr), "0") & Estr
                Lin = Lin & Estr
                Lin = Lin & StrDup(10, "0")
                Lin = Lin & StrDup(9, "0")
                Lin = Lin & StrDup(8, "0")
                Lin = Lin & "0000"
                Lin = Lin & Space(148 - Len(Lin))
                PrintLine(1, Lin)
            End If
            Esums(7) = 0
            Esums(8) = 0
            ' Arrears records use type 20. They carry seventeen zeros in place of the stamp
            ' fields, then the period's year from Aetos.
            For Ir = 0 To 6
                If Aapod(Ir) <> 0 Then
                    Lin = "3" & Mid(Rslt(0).Fields(11).Value, 1, 9) & Space(9 - Len(Mid(Rslt(0).Fields(11).Value, 1, 9))) & " "
                    Lin = Lin & Mid(Rslt(0).Fields(8).Value, 1, 18) & Space(18 - Len(Mid(Rslt(0).Fields(8).Value, 1, 18)))
                    Lin = Lin & Mid(Rslt(0).Fields(9).Value, 1, 9) & Space(9 - Len(Mid(Rslt(0).Fields(9).Value, 1, 9)))
                    Lin = Lin & Mid(Rslt(0).Fields(10).Value, 1, 3) & Space(3 - Len(Mid(Rslt(0).Fields(10).Value, 1, 3)))
                    Lin = Lin & Rslt(0).Fields(5).Value & Space(11 - Len(Rslt(0).Fields(5).Value))
                    Lin = Lin & StrDup(2 - Len(CStr(Rslt(0).Fields(6).Value)), "0") & CStr(Rslt(0).Fields(6).Value)
                    Lin = Lin & "20"
                    Estr = Format(Aapod(Ir), "#########0") : Estr = StrDup(11 - Len(Estr), "0") & Estr
                    Lin = Lin & Estr
                    Estr = Format(AtamEisf(Ir), "########0") : Estr = StrDup(10 - Len(Estr), "0") & Estr
                    Lin = Lin & Estr
                    Estr = Format(Aapod(Ir) - AtamEisf(Ir), "#########0") : Estr = StrDup(11 - Len(Estr), "0") & Estr
                    Lin = Lin & Estr
                    Lin = Lin & "0  0000000"
                    Estr = Format(Afmy(Ir), "########0") : Estr = StrDup(10 - Len(Estr), "0") & Estr
                    Lin = Lin & Estr
                    Estr = Format(AeisfAll(Ir), "########0") : Estr = StrDup(10 - Len(Estr), "0") & Estr
                    Lin = Lin & Estr
                    Lin = Lin & "00000000000000000"
                    Lin = Lin & CStr(Aetos(Ir))
                    Lin = Lin & Space(148 - Len(Lin))
                    PrintLine(1, Lin)
                End If
            Next Ir
        End If

    End Sub
    ''' <summary>
    ''' Finishes file output. ErgNo 2 only shows message 43 through ErrMess. Otherwise the company's
    ''' credentials and tax numbers are read into LbEktyp and the Inter globals, then InterOristRst
    ''' opens. The cursor is stepped back and forward again around the reads.
    ''' </summary>
    Private Sub Transfer(ByRef Rslt As Recordset(), ByVal Etos As Integer, ByVal Month As Byte, ByVal ErgNo As Byte)
        ' Reads the last row used, as PrtErg does. After WrtZero the recordset has one row, so
        ' MovePrevious reaches BOF and the next line returns to that row.
        If Rslt(0).EOF Then Rslt(0).MoveLast() Else Rslt(0).MovePrevious()
        If Rslt(0).BOF Then Rslt(0).MoveFirst()
        If ErgNo = 2 Then
            ErrMess(43, "", "", 0)
        Else
            LbEktyp.TaxisCode = Trim(Rslt(0).Fields(13).Value)
            LbEktyp.TaxisPass = Trim(Rslt(0).Fields(14).Value)
            ' Both the code and the password fields must be non-blank, otherwise only a message is
            ' shown and nothing is sent.
            If Trim(LbEktyp.TaxisCode) = "" Or Trim(LbEktyp.TaxisPass) = "" Then
                MsgBox("Ανύπαρκτα στοιχεία χρήστη για αποστολή οριστικής. (Εταιρεία:" & Rslt(0).Fields(12).Value & ")", MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
            Else
                InterLink = 1
                InterYear = Etos
                InterMonth = Month
                ' Points FlExtName at the archive that was built before this call.
                FlExtName = FlExtName & ".zip"
                LbEktyp.TypSend = 1
                LbEktyp.TypAfm = ""
                ' TypSend defaults to 1. It becomes 0 when CafmTayf equals Lafm, and 2 when they
                ' differ and Lmemo starts with "1".
                If Trim(Rslt(0).Fields(16).Value) = Trim(Rslt(0).Fields(21).Value) Then
                    LbEktyp.TypSend = 0
                Else
                    If Strings.Left(Rslt(0).Fields(22).Value, 1) = "1" Then
                        LbEktyp.TypSend = 2
                    End If
                End If
                LbEktyp.TypAfm = Trim(Rslt(0).Fields(16).Value)
                InterOristRst.ShowDialog()
            End If
        End If
        Rslt(0).MoveNext()

    End Sub
    ''' <summary>
    ''' Writes the three header records to file number 1 before any employee record: record 0 with
    ''' Sdate as yyyyMMdd and the year, record 1 with the company details and month, and record 2
    ''' with the company totals from EntSums.
    ''' </summary>
    Private Sub WrtTotal(ByRef Rslt As Recordset(), ByVal Etos As Integer, ByVal Month As Byte, ByRef EntSums(,) As Integer)

        Dim Estr As String
        Dim ir, Alen As Integer

        Lin = "0JL10    " & Format(Sdate, "yyyyMMdd") & Etos
        Lin = Lin & Space(148 - Len(Lin))
        PrintLine(1, Lin)

        Lin = "1" & Etos
        ' With no father's name, the company name fills 18 columns, then 12 blanks and flag "0".
        ' Otherwise the name is split at its last space into surname (up to 18) and first name (up
        ' to 9), then father (3) and flag "1". A name with no space fills the 18 and leaves the 9
        ' blank.
        If Trim(Rslt(0).Fields(15).Value) = "" Then
            Lin = Lin & Mid(Rslt(0).Fields(12).Value, 1, 18) & Space(18 - Len(Mid(Rslt(0).Fields(12).Value, 1, 18))) & Space(12) & "0"
        Else
            Alen = Len(Trim(Rslt(0).Fields(12).Value))
            For ir = Alen To 1 Step -1
                If Mid(Trim(Rslt(0).Fields(12).Value), ir, 1) = " " Then
                    If ir < 18 Then
                        Lin = Lin & Mid(Rslt(0).Fields(12).Value, 1, ir) & Space(18 - Len(Mid(Rslt(0).Fields(12).Value, 1, ir)))
                    Else
                        Lin = Lin & Mid(Rslt(0).Fields(12).Value, 1, 18)
                    End If
                    Lin = Lin & Mid(Rslt(0).Fields(12).Value, ir + 1, 9) & Space(9 - Len(Mid(Rslt(0).Fields(12).Value, ir + 1, 9)))
                    Exit For
                End If
            Next
            ' When the loop above finds no space, ir ends at 0, so the whole name goes in the 18
            ' columns and the 9 are left blank.
            If ir = 0 Then Lin = Lin & Mid(Rslt(0).Fields(12).Value, 1, 18) & Space(18 - Len(Mid(Rslt(0).Fields(12).Value, 1, 18))) & Space(9)
            Lin = Lin & Mid(Rslt(0).Fields(15).Value, 1, 3) & Space(3 - Len(Mid(Rslt(0).Fields(15).Value, 1, 3))) & "1"
        End If
        ' CafmTayf (9), CeidComp (16) and Cpolh (10) follow the name block at fixed widths.
        Lin = Lin & Mid(Rslt(0).Fields(16).Value, 1, 9) & Space(9 - Len(Mid(Rslt(0).Fields(16).Value, 1, 9)))
        Lin = Lin & Mid(Rslt(0).Fields(17).Value, 1, 16) & Space(16 - Len(Mid(Rslt(0).Fields(17).Value, 1, 16)))
        Lin = Lin & Mid(Rslt(0).Fields(19).Value, 1, 10) & Space(10 - Len(Mid(Rslt(0).Fields(19).Value, 1, 10)))
        Estr = ""
        ' Trailing digits of the street field become the number, padded to 5, and the text before
        ' them is padded to 16. Example: "Main 12" gives "Main " plus 11 blanks, then "12" plus 3
        ' blanks. An all-digit street field leaves the 16 blank.
        Alen = Len(Trim(Rslt(0).Fields(18).Value))
        For ir = Alen To 1 Step -1
            If Mid(Trim(Rslt(0).Fields(18).Value), ir, 1) >= "0" And Mid(Trim(Rslt(0).Fields(18).Value), ir, 1) <= "9" Then
                Estr = Mid(Trim(Rslt(0).Fields(18).Value), ir, 1) & Estr
            Else
                If ir > 16 Then
                    Lin = Lin & Mid(Trim(Rslt(0).Fields(18).Value), 1, 16)
                Else
                    Lin = Lin & Mid(Trim(Rslt(0).Fields(18).Value), 1, ir) & Space(16 - ir)
                End If
                Exit For
            End If
        Next
        ' When the street field is all digits, the loop ends with ir at 0 and the 16 text columns
        ' are filled with blanks.
        If ir = 0 Then Lin = Lin & Space(16)
        Lin = Lin & Estr & Space(5 - Len(Estr))
        Lin = Lin & Rslt(0).Fields(20).Value & Space(5 - Len(Rslt(0).Fields(20).Value))
        ' The month is padded to two digits, so 3 becomes "03".
        Lin = Lin & StrDup(2 - Len(CStr(Month)), "0") & CStr(Month)
        Lin = Lin & Space(148 - Len(Lin))
        PrintLine(1, Lin)

        ' Gross adds EntSums(0, 0), (1, 0), (1, 9), (2, 0), (2, 9) and (3, 0). Contributions come
        ' from (3, 10), and net is gross less contributions. Each value is zero-padded to 16,
        ' followed by 15 zeros.
        Lin = "2"
        Estr = Format(EntSums(0, 0) + EntSums(1, 0) + EntSums(1, 9) + EntSums(2, 0) + EntSums(2, 9) + EntSums(3, 0), "##############0") : Estr = StrDup(16 - Len(Estr), "0") & Estr
        Lin = Lin & Estr
        Estr = Format(EntSums(3, 10), "##############0") : Estr = StrDup(16 - Len(Estr), "0") & Estr
        Lin = Lin & Estr
        Estr = Format(EntSums(0, 0) + EntSums(1, 0) + EntSums(1, 9) + EntSums(2, 0) + EntSums(2, 9) + EntSums(3, 0) - EntSums(3, 10), "##############0") : Estr = StrDup(16 - Len(Estr), "0") & Estr
        Lin = Lin & Estr & "000000000000000"
        ' Tax, KeisfAll and the two stamp sums follow, padded to 15, 15, 14 and 13. Tax includes
        ' the Kapod 5 tax that SumApol put in EntSums(1, 10).
        Estr = Format(EntSums(0, 1) + EntSums(1, 1) + EntSums(2, 1) + EntSums(3, 1) + EntSums(1, 10), "#############0") : Estr = StrDup(15 - Len(Estr), "0") & Estr
        Lin = Lin & Estr
        Estr = Format(EntSums(0, 7) + EntSums(1, 7), "#############0") : Estr = StrDup(15 - Len(Estr), "0") & Estr
        Lin = Lin & Estr
        Estr = Format(EntSums(0, 2) + EntSums(2, 2), "############0") : Estr = StrDup(14 - Len(Estr), "0") & Estr
        Lin = Lin & Estr
        Estr = Format(EntSums(0, 3) + EntSums(2, 3), "###########0") : Estr = StrDup(13 - Len(Estr), "0") & Estr
        Lin = Lin & Estr
        Lin = Lin & Space(148 - Len(Lin))
        PrintLine(1, Lin)

    End Sub
    ''' <summary>
    ''' Handles a month with no rows in file modes. After a notice and a file choice, it reopens
    ''' Rslt(0) as a single company row and writes the header records, then archives the file and
    ''' passes it to Transfer, as CalcProsMonth does.
    ''' </summary>
    Private Sub WrtZero(ByRef Rslt As Recordset(), ByVal Ccode As String, ByVal Etos As Integer, ByVal Month As Byte, ByRef EntSums(,) As Integer, ByVal ErgNo As Byte)
        MsgBox("Θα αποσταλλεί μηδενικό αρχείο.", vbInformation, "ΠΡΟΣΟΧΗ")
        FlExtName = "C:\JL10"
        If GetFile("", "") = False Then Exit Sub
        FileOpen(1, FlExtName, OpenMode.Output, OpenAccess.Write, OpenShare.LockWrite)

        Rslt(0).Close()
        ' Constant columns fill positions 0 to 11, so the company fields keep the same indexes 12
        ' to 22 as in the main query, which WrtTotal and Transfer read by position.
        Rslt(0).Open("Select 0,0,'','',0,'',0,0,'','','','',Cepon,CtaxisCode,CtaxisPass,Cpateras,CafmTayf,CeidComp,Codos,Cpolh,Ctk,Lafm,Lmemo From Company Where Ccode='" & Replace(Ccode, "'", "''") & "'", MisCon, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockReadOnly)

        ' EntSums was zeroed by the totals pass, which found no rows, so record 2 holds only
        ' zeros.
        WrtTotal(Rslt, Etos, Month, EntSums)
        FileClose(1)
        Shell("""" & My.Application.Info.DirectoryPath & "\7za"" a """ & FlExtName & ".zip"" """ & FlExtName & """", AppWinStyle.Hide, True)
        LbEktyp.CompCode = Ccode
        Transfer(Rslt, Etos, Month, ErgNo)

    End Sub

End Class
