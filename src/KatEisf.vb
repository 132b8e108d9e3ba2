' Prints a per-company summary of employer contributions for one month and year, either as a bank
' payment request or as an e-banking data sheet. The user picks a company code range, an optional
' ten-character mask and optionally a set of companies. PrtData builds one query over Kins joined
' to Company, Ergaz and CompRest, and walks its rows ordered by company. It adds amounts in cents
' into a 2x2 Sums array and, on each change of company, hands the totals to PrtTrap or PrtEbank,
' which read that company's fields through the shared RstRslt cursor. KeyPr holds the last key
' handled, so Activated can tell how the form regained focus.
Option Strict Off
Option Explicit On
Imports ADODB
Imports VB = Microsoft.VisualBasic
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Public Class KatEisf
	Inherits System.Windows.Forms.Form
	''' <summary>
	''' Shared cursor used in turn by PrtData, PrtTrap, PrtEbank and Epilbut_Click. Each caller
	''' opens and closes it itself, so it must be closed before another routine reopens it. PrtTrap
	''' and PrtEbank expect it to be open on PrtData's main query.
	''' </summary>
	Dim RstRslt As Recordset = New ADODB.Recordset
	''' <summary>
	''' Last key code handled by KatEisf_KeyDown, zeroed after Enter, Up, Down and F10. Activated
	''' reads it to decide what to do when the form regains focus.
	''' </summary>
	Dim KeyPr As Short
	''' <summary>
	''' Control count filled by CountCtrls at load and passed to the Enter/Up/Down navigation
	''' helpers.
	''' </summary>
	Dim FldCnt As Short
	''' <summary>
	''' Extra selection clause built from ScrStr in PrtData, either an OR list of company codes in
	''' parentheses or empty. It is cleared after each print run.
	''' </summary>
	Dim SqlStr As String
	''' <summary>
	''' Factor, normally 1, that scales the employer amount KergodAx(j, 0) in PrtData's ordinary
	''' branch.
	''' </summary>
	Private PosEisf As Single

    Private Sub Ccode_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ccode.Enter
        ' Only the mask box (index 2) selects its whole text on entry; the two range boxes keep
        ' the caret where it lands.
        Dim Index As Short = Ccode.GetIndex(eventSender)
        Dim i As Short
        If Index = 2 Then
            Ccode(2).SelectionStart = 0
            Ccode(2).SelectionLength = Ccode(2).MaxLength
        End If
    End Sub

    Private Sub Etos_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Etos.Enter
        Etos.SelectionStart = 0
        Etos.SelectionLength = Etos.MaxLength
    End Sub

    Private Sub Etos_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Etos.Leave
        ' A year shorter than four characters after FixNumTxt, including an empty box, is replaced
        ' by the year of Sdate.
        Call FixNumTxt(Etos, 0, False)
        If Len(Trim(Etos.Text)) < 4 Then
            Etos.Text = VB.Year(Sdate)
        End If
    End Sub

    Private Sub Mon_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Mon.Enter
        Mon.SelectionStart = 0
        Mon.SelectionLength = Mon.MaxLength
    End Sub

    Private Sub Mon_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Mon.Leave
        Call FixNumTxt(Mon, 0, False)
        ' Val gives 0 for empty or non-numeric text, so blank, zero and values above 12 all fall
        ' back to the month of Sdate.
        If (Val(Mon.Text) = 0 Or Val(Mon.Text) > 12) Then
            Mon.Text = VB.Month(Sdate)
        End If
    End Sub

    Private Sub Ccode_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ccode.Leave
        Dim RstTmp As Recordset = New ADODB.Recordset
        Dim Index As Short = Ccode.GetIndex(eventSender)
        Dim i As Short
        Select Case Index
            ' Range boxes: a blank code clears the name beside it and skips the lookup. An unknown
            ' code clears both the code and the name, so only existing companies can stay in the
            ' range.
            Case 0, 1
                If Trim(Ccode(Index).Text) = "" Then
                    Cepon(Index).Text = ""
                    Exit Sub
                End If
                ' Quotes are doubled so a code containing an apostrophe still forms a valid
                ' literal. A keyset cursor is used so RecordCount is available for the existence
                ' test.
                RstTmp.Open("Select Cepon From Company Where Ccode='" & Replace(Trim(Ccode(Index).Text), "'", "''") & "'", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
                If RstTmp.RecordCount > 0 Then
                    Cepon(Index).Text = RstTmp.Fields(0).Value
                Else
                    Ccode(Index).Text = ""
                    Cepon(Index).Text = ""
                End If
                RstTmp.Close()
            Case 2
                ' The mask box is trimmed and right-padded with "*" to 10 characters, for example
                ' "AB" becomes "AB********". PrtData treats a mask of ten asterisks as no mask.
                Ccode(2).Text = Trim(Ccode(2).Text)
                Ccode(2).Text = Ccode(2).Text & New String("*", 10 - Len(Ccode(2).Text))
        End Select
        RstTmp = Nothing
    End Sub

    Private Sub KatEisf_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' CompSel is set back to True here after being cleared at load.
        CompSel = True
        RstRslt = Nothing
    End Sub

    Private Sub Exodos()
        Me.Close()
    End Sub

    Private Sub Find_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Find.Click
        ' The box index comes from the fifth character of the button name, so "Find1" targets
        ' Ccode(1). This relies on the Find buttons being named with a single trailing digit.
        Dim Index As Short = CShort(Mid(eventSender.name, 5, 1))
        Ccode(Index).Focus()
        ' Focus is moved first because the F3 branch of KeyDown checks the active control's name
        ' and index.
        KatEisf_KeyDown(Me, New System.Windows.Forms.KeyEventArgs(System.Windows.Forms.Keys.F3))
    End Sub

    Private Sub KatEisf_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
        If Me.WindowState = System.Windows.Forms.FormWindowState.Minimized Then Exit Sub

        ' On return from the F3 company search, the value in Gcode(0) is copied into the active
        ' range box and validated through Ccode_Leave. Focus then moves on: from Ccode(0) to
        ' Ccode(1), and from Ccode(1) to the mask box.
        If KeyPr = System.Windows.Forms.Keys.F3 Then
            If Strings.Left(Me.ActiveControl.Name, 5) = "Ccode" Then
                Ccode(Ccode.GetIndex(Me.ActiveControl)).Text = Trim(Gcode(0))
                Call Ccode_Leave(Ccode(Ccode.GetIndex(Me.ActiveControl)), New System.EventArgs())
                If Ccode.GetIndex(Me.ActiveControl) = 0 Then
                    Ccode(1).Focus()
                Else
                    Ccode(2).Focus()
                End If
            End If
        End If
        ' KeyPr is 0 at first activation and after Enter, Up, Down or F10, so the form then puts
        ' focus back on the first range box. After F4 (company list) neither branch runs.
        If KeyPr = 0 Then
            Ccode(0).Focus()
        End If
    End Sub

    Private Sub ForAll_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim ctrl As Control
        ctrl = CType(sender, Control)

        ' Clicks on controls other than Find buttons and Buttons activate the form, so clicking
        ' any field of this child form brings it forward.
        If Not Strings.Left(sender.Name, 4) = "Find" And Not TypeOf (sender) Is Button Then
            Me.Activate()
        End If
    End Sub

    Private Sub Frm_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Click
        Me.Activate()
    End Sub

    Private Sub KatEisf_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Load
        Dim ctrl As Control
        Dim arr As List(Of Control) = New List(Of Control)

        ' GetNextControl walks all child controls in tab order, including those inside containers.
        ' Each one gets the shared ForAll_Click handler.
        ctrl = Me.GetNextControl(Me, True)
        arr.Add(ctrl)
        Do Until ctrl Is Nothing
            ctrl = Me.GetNextControl(ctrl, True)
            If Not ctrl Is Nothing Then arr.Add(ctrl)
        Loop
        For Each curCtrl As Control In arr
            AddHandler curCtrl.Click, AddressOf ForAll_Click
        Next

		Me.Top = VB6.TwipsToPixelsY(150)
		Me.Left = VB6.TwipsToPixelsX(160)
		ScrStr = ""
		KeyPr = 0
		CompSel = False
		Tools.Items(1).Visible = False
		Call LoadPrtImages(Me, 0, ImgLst, Tools)
        Call FixColors(Me)
		Call CountCtrls(Me, FldCnt)
		Etos.Text = CStr(VB.Year(Sdate))
		Mon.Text = CStr(VB.Month(Sdate))
		' The mask starts as all asterisks, which PrtData reads as no mask filter.
		Ccode(2).Text = New String("*", Ccode(2).MaxLength)
		' With a current company in Scomp, both range ends are set to it and validated, so the
		' range covers just that company.
		If Scomp <> "" Then
			Ccode(0).Text = Scomp
			Call Ccode_Leave(Ccode(0), New System.EventArgs())
			Ccode(1).Text = Scomp
			Call Ccode_Leave(Ccode(1), New System.EventArgs())
		End If
	End Sub

    Private Sub KatEisf_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        ' Modifier bits sit above the low 16 bits of KeyData, so Shift is non-zero whenever Shift,
        ' Ctrl or Alt is held. Only unmodified keys are handled.
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        If Shift = 0 Then
            Select Case KeyCode
                Case System.Windows.Forms.Keys.Enter
                    eventArgs.Handled = True
                    Call Lbmodule.KeyDown(Me, FldCnt, Me.ActiveControl.TabIndex, True)
                    KeyCode = 0
                Case System.Windows.Forms.Keys.Up
                    eventArgs.Handled = True
                    Call Lbmodule.KeyUp(Me, FldCnt, Me.ActiveControl.TabIndex, True)
                    KeyCode = 0
                Case System.Windows.Forms.Keys.Down
                    eventArgs.Handled = True
                    Call Lbmodule.KeyDown(Me, FldCnt, Me.ActiveControl.TabIndex, True)
                    KeyCode = 0
                Case System.Windows.Forms.Keys.Escape
                    eventArgs.Handled = True
                    Call Exodos()
                Case System.Windows.Forms.Keys.F3
                    eventArgs.Handled = True
                    ' F3 opens the company search only from the two range boxes. KeyPr keeps F3 so
                    ' Activated fills in the chosen company afterwards.
                    If Strings.Left(Me.ActiveControl.Name, 5) = "Ccode" Then
                        If Ccode.GetIndex(Me.ActiveControl) <= 1 Then
                            LbCompSrch.MdiParent = Main
                            LbCompSrch.Show()
                        End If
                    End If
                Case System.Windows.Forms.Keys.F10
                    eventArgs.Handled = True
                    Call PrtData()
                    KeyCode = 0
            End Select
        End If
        ' Escape and F3 leave KeyCode unchanged, so KeyPr records them. The navigation keys and
        ' F10 store 0.
        KeyPr = KeyCode
    End Sub

    ''' <summary>
    ''' Builds and runs the contribution query, accumulates per-company totals and prints them.
    ''' Totals are kept in cents. Sums(KOpt, k) uses KOpt = 1 when KtamEpag(j) = 2 and 0 otherwise,
    ''' and k = 1 when Koikodom is non-zero and 0 otherwise. Each company is flushed when the next
    ''' company's first row is reached, and once more after the loop.
    ''' </summary>
    Private Sub PrtData()
        'Definitions for this Module

        Dim Prt As Lbprint = New Lbprint
        Dim RstTmp As Recordset = New ADODB.Recordset
        Dim RstTmp1 As Recordset = New ADODB.Recordset
        Dim Kindat As Kinrec
        Dim KinSql As String
        Dim Ocomp As String
        Dim Mask(2) As String
        Dim KOpt As Byte
        Dim i As Integer
        Dim Fnd As Boolean
        Dim Sums(1, 1) As Integer
        Dim FirstT As Boolean
        Dim Grthm(2) As Integer
        Dim Hm As Date
        Dim Hm1 As Date
        Dim Mnt As Byte
        Dim dbl As Single
        Dim Ch(1) As Integer
        'Make Selections

        PopStr = "Πληρωμή Τράπεζα|E-Banking|Εξοδος|"
        LbPopUp.ShowDialog()
        ' Choice 1 prints the bank payment request and choice 2 the e-banking sheet. Choice 3 or a
        ' dismissed popup (0) ends without printing.
        If PopSelected = 3 Or PopSelected = 0 Then Exit Sub

        Call Kindat.Initialize()

        ' ScrStr holds one flag character per company, in the same Cepon order Epilbut_Click lists
        ' them. For three companies A, B and C and ScrStr "101", SqlStr becomes "(Kins.Ccode='A'
        ' Or Kins.Ccode='C')". The list is only built when the range is not a single company.
        If ScrStr <> "" Then
            SqlStr = "("
            If Ccode(0).Text <> Ccode(1).Text Or Ccode(0).Text = "" Then
                RstRslt.Open("Select Ccode From Company Order By Cepon", MisCon, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockReadOnly)

                If RstRslt.RecordCount > 0 Then
                    RstRslt.MoveFirst()
                    i = 1
                    Do Until RstRslt.EOF
                        If Mid(ScrStr, i, 1) = "1" Then
                            SqlStr = SqlStr & "Kins.Ccode='" & RstRslt.Fields(0).Value & "' Or "
                        End If
                        RstRslt.MoveNext()
                        i = i + 1
                    Loop
                End If
                RstRslt.Close()
            End If
            ' The trailing " Or " (4 characters) is cut and the parenthesis closed. A bare "("
            ' means nothing was flagged or the list was skipped, and SqlStr becomes empty.
            If Len(SqlStr) > 3 Then
                SqlStr = Strings.Left(SqlStr, Len(SqlStr) - 4) & ")"
            Else
                SqlStr = ""
            End If
        End If

        KeyPr = 0

        Ocomp = ""
        Mask(0) = Ccode(0).Text
        Mask(1) = Ccode(1).Text
        Mask(2) = Ccode(2).Text
        Call FixOria(Mask(0), Mask(1), Mask(2), 10)
        ' Quotes are doubled after FixOria so the masks can be embedded as SQL literals.
        Mask(0) = Replace(Mask(0), "'", "''")
        Mask(1) = Replace(Mask(1), "'", "''")
        Mask(2) = Replace(Mask(2), "'", "''")

        KinSql = "Select Kins.Ccode,Kins.Ecode,Kins.Ketos,Kins.Kmonth,Kins.Kapod,Cepon,Camt,CafmTayf,Company.ClogTrap,(Select Cline From Codes Where Ccode='09' + Ctrap),Ctpte,E4690,EsynErg,Ctpte1 From ((Kins Inner Join Company On Company.Ccode=Kins.Ccode) Inner Join Ergaz On Ergaz.Ccode=Kins.Ccode And Ergaz.Ecode=Kins.Ecode) Inner Join CompRest On CompRest.Ccode=Kins.Ccode Where Kapod In (0,1,2,3,4,5,6,7,8) And Kins.Ketos=" & Val(Etos.Text) & " And Kins.Kmonth=" & Val(Mon.Text) & " And Kins.Ccode>='" & Mask(0) & "' And Kins.Ccode<='" & Mask(1) & "'"
        If SqlStr <> "" Then KinSql = KinSql & " And(" & SqlStr & ")"
        If Mask(2) <> New String("*", 10) Then
            KinSql = KinSql & " And Kins.Ccode Like '" & Mask(2) & "'"
        End If
        ' In months 12 and 4, rows with Kapod 1 or 2 are left out. The Union blocks below add
        ' December Kapod=2 rows of the previous year in month 1, and April Kapod=1 rows of the
        ' same year in month 5.
        If Val(Mon.Text) = 12 Or Val(Mon.Text) = 4 Then
            KinSql = KinSql & " And Kins.Kapod Not In (1,2) "
        End If

        ' The second Select repeats the same column list, so the Union lines up column by column.
        ' The Order By appended afterwards sorts the combined result by company.
        If Val(Mon.Text) = 1 Or Val(Mon.Text) = 5 Then
            KinSql = KinSql & " Union "
            If Val(Mon.Text) = 1 Then
                KinSql = KinSql & "Select Kins.Ccode,Kins.Ecode,Kins.Ketos,Kins.Kmonth,Kins.Kapod,Cepon,Camt,CafmTayf,Company.ClogTrap,(Select Cline From Codes Where Ccode='09' + Ctrap),Ctpte,E4690,EsynErg,Ctpte1 From ((Kins Inner Join Company On Company.Ccode=Kins.Ccode) Inner Join Ergaz On Ergaz.Ccode=Kins.Ccode And Ergaz.Ecode=Kins.Ecode) Inner Join CompRest On CompRest.Ccode=Kins.Ccode" & " Where Kins.Ketos=" & (Val(Etos.Text) - 1) & " And Kins.Kmonth=12 And Kins.Kapod=2 And Kins.Ccode>='" & Mask(0) & "' And Kins.Ccode<='" & Mask(1) & "'"
                If SqlStr <> "" Then KinSql = KinSql & " And (" & SqlStr & ")"
                If Mask(2) <> New String("*", 10) Then
                    KinSql = KinSql & " And Kins.Ccode Like '" & Mask(2) & "'"
                End If
            Else
                KinSql = KinSql & "Select Kins.Ccode,Kins.Ecode,Kins.Ketos,Kins.Kmonth,Kins.Kapod,Cepon,Camt,CafmTayf,Company.ClogTrap,(Select Cline From Codes Where Ccode='09' + Ctrap),Ctpte,E4690,EsynErg,Ctpte1 From ((Kins Inner Join Company On Company.Ccode=Kins.Ccode) Inner Join Ergaz On Ergaz.Ccode=Kins.Ccode And Ergaz.Ecode=Kins.Ecode) Inner Join CompRest On CompRest.Ccode=Kins.Ccode" & " Where Kins.Ketos=" & Val(Etos.Text) & " And Kins.Kmonth=4 And Kins.Kapod=1 And Kins.Ccode>='" & Mask(0) & "' And Kins.Ccode<='" & Mask(1) & "'"
                If SqlStr <> "" Then KinSql = KinSql & " And (" & SqlStr & ")"
                If Mask(2) <> New String("*", 10) Then
                    KinSql = KinSql & " And Kins.Ccode Like '" & Mask(2) & "'"
                End If
            End If
        End If

        KinSql = KinSql & " Order By Kins.Ccode"

        ' A static cursor gives a valid RecordCount and backward scrolling, which PrtTrap and
        ' PrtEbank need for MovePrevious.
        RstRslt.Open(KinSql, MisCon, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockReadOnly)

        If RstRslt.RecordCount > 0 Then
            Sums(0, 0) = 0 : Sums(0, 1) = 0 : Sums(1, 0) = 0 : Sums(1, 1) = 0

            Prt.MdiParent = Main
            Prt.Show()

            Call Prt.InitTitles("LbCompDt", "Εταιρεία")
            Do Until RstRslt.EOF
                ' LoadDtComp runs for the new company's first row before the previous company is
                ' printed. Ocomp is compared trimmed because the field may be padded.
                If Ocomp <> Trim(RstRslt.Fields(0).Value) Then
                    Call LoadDtComp(RstRslt.Fields(0).Value, RstRslt.Fields(2).Value)
                End If
                ' On a change of company, the totals gathered so far belong to Ocomp. They are
                ' printed and then zeroed. The print routines leave the cursor back on this same
                ' row.
                If Ocomp <> Trim(RstRslt.Fields(0).Value) And Ocomp <> "" Then
                    If PopSelected = 1 Then
                        Call PrtTrap(Prt, Sums, Ocomp)
                    Else
                        Call PrtEbank(Prt, Sums, Ocomp)
                    End If
                    Sums(0, 0) = 0 : Sums(0, 1) = 0 : Sums(1, 0) = 0 : Sums(1, 1) = 0
                End If
                Kindat.Ccode = RstRslt.Fields(0).Value
                Kindat.Ecode = RstRslt.Fields(1).Value
                Kindat.Ketos = RstRslt.Fields(2).Value
                Kindat.Kmonth = RstRslt.Fields(3).Value
                Kindat.Kapod = RstRslt.Fields(4).Value
                ' Only the key fields are set here; the amount arrays read below are taken from
                ' Kindat after this call.
                Call LoadKinKin(Kindat, False, False, True, False, False, False, False, False)

                ' For Kapod 3 in 2020, KposMon is recomputed from the span of Dtype=1 periods in
                ' ErgEnerg up to this month. The first row gives the start and the last row the
                ' end. Dates are stored as yyyymmdd and rebuilt as dd/mm/yyyy text, which the
                ' current culture parses into Date.
                If Kindat.Kapod = 3 And Kindat.Ketos = 2020 And Kindat.KposMon <> 0 And Kindat.KposDec <> 0 Then
                    Hm = Nothing : Hm1 = Nothing
                    RstTmp.Open("Select Dapenerg,Denerg From ErgEnerg Where Ccode='" & RstRslt.Fields(0).Value & "' And Ecode='" & RstRslt.Fields(1).Value & "' And Left(Dapenerg,4)='" & Etos.Text & "' And Left(Dapenerg,6)<='" & Etos.Text & IIf(Kindat.Kmonth <= 9, "0" & Kindat.Kmonth, CStr(Kindat.Kmonth)) & "' And Dtype=1 Order By Ccode,Ecode,Dapenerg", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
                    If RstTmp.RecordCount > 0 Then
                        RstTmp.MoveFirst()
                        Hm = Mid(RstTmp.Fields(0).Value, 7, 2) & "/" & Mid(RstTmp.Fields(0).Value, 5, 2) & "/" & Mid(RstTmp.Fields(0).Value, 1, 4)
                        RstTmp.MoveLast()
                        Hm1 = Mid(RstTmp.Fields(1).Value, 7, 2) & "/" & Mid(RstTmp.Fields(1).Value, 5, 2) & "/" & Mid(RstTmp.Fields(1).Value, 1, 4)
                    End If
                    RstTmp.Close()
                    ' Mnt is the number of Kins rows with Kapod 0 or 6 for this employee, from the
                    ' start of the year up to this month.
                    RstTmp.Open("Select Count(*) From Kins Where Ccode='" & Kindat.Ccode & "' And Ecode='" & Kindat.Ecode & "' And Ketos=" & Kindat.Ketos & " And Kmonth<=" & Kindat.Kmonth & " And Kapod In (0,6)", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
                    If Not IsDBNull(RstTmp.Fields(0).Value) Then Mnt = RstTmp.Fields(0).Value
                    RstTmp.Close()
                    ' Hm <> Nothing means a period was found. Example: 01/03/2020 to 30/04/2020
                    ' spans 61 days, giving dbl 2.033. With Mnt 5 the ratio is (5 - 2.033) / 5,
                    ' about 5933, so KposMon becomes about 4067. dbl is capped at Mnt, so KposMon
                    ' stays between 0 and 10000.
                    If Mnt > 0 And Hm <> Nothing Then
                        dbl = (Hm1.ToOADate - Hm.ToOADate + 1) / 30
                        If Mnt < dbl Then dbl = Mnt
                        Kindat.KposMon = RoundNum(((Mnt - dbl) / Mnt) * 10000, 0)
                        Kindat.KposMon = 10000 - Kindat.KposMon
                    End If
                End If

                ' Reduced-contribution branch. It runs when KposDec is set and either Kapod is 1
                ' to 3, or Kapod is 0 or 6 within 6–12/2020, all of 2021 or 1–5/2022. And binds
                ' tighter than Or, which gives these three ranges. Here Grthm(2) is the part taken
                ' off the totals.
                If Kindat.KposDec <> 0 And ((Kindat.Kapod = 0 Or Kindat.Kapod = 6) And (Kindat.Ketos = 2020 And Kindat.Kmonth >= 6 And Kindat.Kmonth <= 12 Or Kindat.Ketos = 2021 And Kindat.Kmonth <= 12 Or Kindat.Ketos = 2022 And Kindat.Kmonth <= 5) Or (Kindat.Kapod >= 1 And Kindat.Kapod <= 3)) Then
                    Fnd = True
                    For j As Byte = 0 To 11
                        KOpt = 0
                        If Kindat.KtamEpag(j) = 2 Then KOpt = 1
                        Grthm(0) = 0 : Grthm(1) = 0 : Grthm(2) = 0
                        ' Only slots with fund code "0001" add to the totals; the other slots of
                        ' the 12 are skipped.
                        If Kindat.Ktameio(j) = "0001" Then
                            ' June 2020: the employer amount is split into successive shares by
                            ' KposMon and KposDec, and 60% of the rest is deducted. Example: 10000
                            ' with KposMon 4000 and KposDec 5000 gives 6000, then 2000, then 1200
                            ' deducted. Packages "025" and "047" deduct nothing.
                            If Kindat.Kmonth = 6 And Kindat.Ketos = 2020 Then
                                If Trim(Kindat.Kpaket(j)) <> "025" And Trim(Kindat.Kpaket(j)) <> "047" Then
                                    Grthm(0) = RoundNum(Kindat.KergodAx(j, 0) * ((10000 - Kindat.KposMon) / 10000), 0)
                                    Grthm(1) = RoundNum((Kindat.KergodAx(j, 0) - Grthm(0)) * ((10000 - Kindat.KposDec) / 10000), 0)
                                    Grthm(2) = RoundNum((Kindat.KergodAx(j, 0) - Grthm(0) - Grthm(1)) * 0.6, 0)
                                End If
                                If Kindat.Koikodom = 0 Then
                                    Sums(KOpt, 0) = Sums(KOpt, 0) + Kindat.KergazAx(j, 0) + Kindat.KergazAx(j, 1) + Kindat.KergodAx(j, 0) + Kindat.KergodAx(j, 1) - Grthm(2) - Kindat.KposAxia(j, 0) - Kindat.KposAxia(j, 1)
                                Else
                                    Sums(KOpt, 1) = Sums(KOpt, 1) + Kindat.KergazAx(j, 0) + Kindat.KergazAx(j, 1) + Kindat.KergodAx(j, 0) + Kindat.KergodAx(j, 1) - Grthm(2) - Kindat.KposAxia(j, 0) - Kindat.KposAxia(j, 1)
                                End If
                            Else
                                Ch(0) = 0 : Ch(1) = 0
                                ' The latest TamIst row in effect for the period is found by
                                ' walking back from the end. It stops at an earlier year, or at a
                                ' month not after Mon in the same year. If the walk reaches BOF,
                                ' Ch stays 0. Iconst1 and Iconst2 are later held out of the
                                ' employee and employer splits.
                                If (Kindat.EergTyp >= 1 And Kindat.EergTyp <= 3) And (Kindat.Kapod = 0 Or Kindat.Kapod = 6) Then
                                    RstTmp.Open("Select Ietos,Imonth,Iconst1,Iconst2 From TamIst Inner Join Tam On TamIst.Icode=Tam.Tcode Where Icode='" & Trim(Mid(Kindat.KtamCod(0), 1, 4)) & "' And TamIst.Ietos<=" & Val(Etos.Text) & " Order By TamIst.Icode,TamIst.Ietos,TamIst.Imonth", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
                                    If RstTmp.RecordCount > 0 Then
                                        RstTmp.MoveLast()
                                        Do
                                            If RstTmp.Fields(0).Value < Val(Etos.Text) Or RstTmp.Fields(1).Value <= Val(Mon.Text) Then Exit Do
                                            RstTmp.MovePrevious()
                                            If RstTmp.BOF Then Exit Do
                                        Loop
                                        If Not RstTmp.BOF Then
                                            Ch(0) = RstTmp.Fields(2).Value
                                            Ch(1) = RstTmp.Fields(3).Value
                                        End If
                                    End If
                                    RstTmp.Close()
                                End If
                                FirstT = InSynPeriod(Kindat.Ketos, Kindat.Kmonth) And RstRslt.Fields(12).Value = 1 And (Kindat.IergMonth > 100 Or Kindat.Kapod <> 6)
                                If Trim(Kindat.Kpaket(j)) <> "025" And Trim(Kindat.Kpaket(j)) <> "047" Then
                                    ' Employee amount less Ch(0) is split by KposMon, then the
                                    ' remainder by KposDec. Ch(0) is added back to the first
                                    ' non-zero share, and what is left is deducted. Example: 1000,
                                    ' Ch(0) 100, KposMon 10000, KposDec 6000 gives 0 and 360+100,
                                    ' so 540 is deducted.
                                    Grthm(0) = RoundNum((Kindat.KergazAx(j, 0) - Ch(0)) * ((10000 - Kindat.KposMon) / 10000), 0)
                                    Grthm(1) = RoundNum((Kindat.KergazAx(j, 0) - Grthm(0) - Ch(0)) * ((10000 - Kindat.KposDec) / 10000), 0)
                                    If Grthm(0) <> 0 Then
                                        Grthm(0) = Grthm(0) + Ch(0)
                                    Else
                                        Grthm(1) = Grthm(1) + Ch(0)
                                    End If
                                    Grthm(2) = Kindat.KergazAx(j, 0) - Grthm(0) - Grthm(1)
                                    ' The employer amount is split the same way with Ch(1). When
                                    ' FirstT holds, the whole employer amount is deducted instead.
                                    If Not FirstT Then
                                        Grthm(0) = RoundNum((Kindat.KergodAx(j, 0) - Ch(1)) * ((10000 - Kindat.KposMon) / 10000), 0)
                                        Grthm(1) = RoundNum((Kindat.KergodAx(j, 0) - Grthm(0) - Ch(1)) * ((10000 - Kindat.KposDec) / 10000), 0)
                                        If Grthm(0) <> 0 Then
                                            Grthm(0) = Grthm(0) + Ch(1)
                                        Else
                                            Grthm(1) = Grthm(1) + Ch(1)
                                        End If
                                        Grthm(2) = Grthm(2) + (Kindat.KergodAx(j, 0) - Grthm(0) - Grthm(1))
                                    Else
                                        Grthm(2) = Grthm(2) + Kindat.KergodAx(j, 0)
                                    End If
                                End If
                                If Kindat.Koikodom = 0 Then
                                    Sums(KOpt, 0) = Sums(KOpt, 0) + Kindat.KergazAx(j, 0) + Kindat.KergazAx(j, 1) + Kindat.KergodAx(j, 0) + Kindat.KergodAx(j, 1) - Grthm(2) - Kindat.KposAxia(j, 0) - Kindat.KposAxia(j, 1)
                                Else
                                    Sums(KOpt, 1) = Sums(KOpt, 1) + Kindat.KergazAx(j, 0) + Kindat.KergazAx(j, 1) + Kindat.KergodAx(j, 0) + Kindat.KergodAx(j, 1) - Grthm(2) - Kindat.KposAxia(j, 0) - Kindat.KposAxia(j, 1)
                                End If
                            End If
                            ' Fnd makes Keee and both Kmee values come off once per row, on the
                            ' first "0001" slot only.
                            If Fnd Then
                                If Kindat.Koikodom = 0 Then
                                    Sums(KOpt, 0) = Sums(KOpt, 0) - Kindat.Keee - Kindat.Kmee(0) - Kindat.Kmee(1)
                                Else
                                    Sums(KOpt, 1) = Sums(KOpt, 1) - Kindat.Keee - Kindat.Kmee(0) - Kindat.Kmee(1)
                                End If
                                Fnd = False
                            End If
                        End If
                    Next
                Else
                    ' Ordinary branch: the employer amount is scaled by PosEisf. SynMonthShare
                    ' replaces the default 1 when the InSynPeriod condition holds. Kapod 0 rows in
                    ' 6–9/2020 with E4690 = 1 use 0. Example: 2000 at 0.5 adds 1000. CInt rounds
                    ' the result to a whole number of cents.
                    PosEisf = 1
                    If InSynPeriod(Kindat.Ketos, Kindat.Kmonth) And RstRslt.Fields(12).Value = 1 And Kindat.ProgCode <> "0001" And (Kindat.IergMonth > 100 Or Kindat.Kapod <> 6) Then
                        PosEisf = SynMonthShare(Kindat.Ketos, Kindat.Kmonth)
                    End If
                    If Kindat.Kapod = 0 And (Kindat.Kmonth >= 6 And Kindat.Kmonth <= 9 And Kindat.Ketos = 2020) And RstRslt.Fields(11).Value = 1 Then
                        PosEisf = 0
                    End If
                    Fnd = True
                    For j As Byte = 0 To 11
                        KOpt = 0
                        If Kindat.KtamEpag(j) = 2 Then KOpt = 1
                        If Kindat.Ktameio(j) = "0001" Then
                            If Kindat.Koikodom = 0 Then
                                Sums(KOpt, 0) = CInt(Sums(KOpt, 0) + Kindat.KergazAx(j, 0) + Kindat.KergazAx(j, 1) + Kindat.KergodAx(j, 0) * PosEisf + Kindat.KergodAx(j, 1) - Kindat.KposAxia(j, 0) - Kindat.KposAxia(j, 1))
                            Else
                                Sums(KOpt, 1) = CInt(Sums(KOpt, 1) + Kindat.KergazAx(j, 0) + Kindat.KergazAx(j, 1) + Kindat.KergodAx(j, 0) * PosEisf + Kindat.KergodAx(j, 1) - Kindat.KposAxia(j, 0) - Kindat.KposAxia(j, 1))
                            End If
                            If Fnd Then
                                If Kindat.Koikodom = 0 Then
                                    Sums(KOpt, 0) = Sums(KOpt, 0) - Kindat.Keee - Kindat.Kmee(0) - Kindat.Kmee(1)
                                Else
                                    Sums(KOpt, 1) = Sums(KOpt, 1) - Kindat.Keee - Kindat.Kmee(0) - Kindat.Kmee(1)
                                End If
                                Fnd = False
                            End If
                        End If
                    Next
                End If
                Ocomp = Trim(RstRslt.Fields(0).Value)
                RstRslt.MoveNext()
            Loop

            ' The last company is never followed by a change of company, so it is flushed here.
            ' The cursor is at EOF, and the print routines step back to the last row for it.
            If PopSelected = 1 Then
                Call PrtTrap(Prt, Sums, Ocomp)
            Else
                Call PrtEbank(Prt, Sums, Ocomp)
            End If

            If PopSelected = 1 Then
                ' The page widths 90 and 77 match the line widths that PrtTrap and PrtEbank pad
                ' to.
                Call Prt.FixTitles("ΑΙΤΗΣΗ ΚΑΤΑΒΟΛΗΣ ΕΙΣΦΟΡΩΝ Ι.Κ.Α.", 0, False)
                Call Prt.FixTitles(New String(" ", 89) & "|", 1, True, 1)
                Call Prt.Initprint(90, 2, 0, 0, False, False, False, "", "", "")
            Else
                Call Prt.FixTitles("ΕΦΚΑ (Εργοδοτικές Εισφορές)", 0, False)
                Call Prt.FixTitles(New String(" ", 77) & "|", 1, True, 1)
                Call Prt.Initprint(77, 2, 0, 0, False, False, False, "", "", "")
            End If
            Call Prt.PictPages()

        Else
            ' No rows matched the selection, so only the message is shown.
            ErrMess(18, "", "", 0)
        End If

        RstRslt.Close()
        ' The company selection and its clause apply to one print run only.
        ScrStr = ""
        SqlStr = ""

    End Sub

    ''' <summary>
    ''' Prints the e-banking sheet for the company just finished, with lines padded to 77 columns.
    ''' It adds to Sums(0, 0) but, like PrtTrap, leaves resetting to the caller. On entry the cursor
    ''' is on the next company's first row, or at EOF after the last row.
    ''' </summary>
    Private Sub PrtEbank(ByVal Prt As Lbprint, ByRef Sums(,) As Integer, ByVal Ocomp As String)
        Dim RstTmp As Recordset = New ADODB.Recordset
        Dim RstTmp1 As Recordset = New ADODB.Recordset
        Dim ln As String
        Dim Frm As String
        Dim Asfalm As Integer = 0

        ' In month 8 an extra amount is computed. It counts distinct nine-character Eafm prefixes
        ' from KinsApd under the Where filters, plus distinct employees in OikApd, at 20 each. For
        ' example 3 + 2 gives 100.00.
        If Val(Mon.Text) = 8 Then
            RstTmp.Open("Select Distinct Left(Eafm,9) From KinsApd Inner Join Ergaz On KinsApd.Ccode=Ergaz.Ccode And KinsApd.Ecode=Ergaz.Ecode Where Ekad<>'0810' And Apaket<>'210' And Eapd=1 And Eypalorom<=2 And KinsApd.Ccode='" & Ocomp & "' And Aetos=" & Etos.Text & " And Amonth=" & Trim(Mon.Text), MisCon, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockReadOnly)
            Asfalm = RstTmp.RecordCount
            RstTmp.Close()
            RstTmp.Open("Select Distinct Ecode From OikApd Where Ccode='" & Ocomp & "' And Aetos=" & Etos.Text & " And Amonth=" & Trim(Mon.Text), MisCon, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockReadOnly)
            Asfalm = Asfalm + RstTmp.RecordCount
            RstTmp.Close()
        End If

        ' Steps back to the last row of the finished company so Fields(…) describe it. The
        ' MoveNext at the end restores the caller's position.
        If RstRslt.EOF Then RstRslt.MoveLast() Else RstRslt.MovePrevious()

        ' KinsApd amounts with AapodType 9 and packages "025"/"047" are added to the first total.
        ' A Sum over no rows returns Null and is skipped.
        RstTmp1.Open("Select Sum(AergazAx+AergodAx) From KinsApd Where Ccode='" & RstRslt.Fields(0).Value & "' And Aetos=" & Etos.Text & " And Amonth=" & Val(Mon.Text) & " And AapodType=9 And (Ltrim(KinsApd.Apaket)='025' Or Ltrim(KinsApd.Apaket)='047')", MisCon, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockReadOnly)
        If Not IsDBNull(RstTmp1.Fields(0).Value) Then Sums(0, 0) = Sums(0, 0) + RstTmp1.Fields(0).Value
        RstTmp1.Close()

        ' A company with all totals zero and no month-8 count prints nothing, but the cursor is
        ' still advanced.
        If Sums(0, 0) + Sums(0, 1) + Sums(1, 0) + Sums(1, 1) <> 0 Or Asfalm <> 0 Then

            Prt.PutLine(New String(" ", 56) & "Ημερομηνία:" & Format(Sdate, "dd/MM/yyyy") & "  1    ", RstRslt.Fields(0).Value)
            Prt.PutLine(New String(" ", 77) & "1    ", RstRslt.Fields(0).Value)
            ln = "Στοιχεία που απαιτούνται για την καταβολή εργοδοτικών εισφορών μέσω e-banking"
            Prt.PutLine(ln & "1    ", RstRslt.Fields(0).Value)
            ln = "          Επιλογή: Ασφαλιστικά Ταμεία -> Εφκα Εργοδοτικές Εισφορές           "
            Prt.PutLine(ln & "1    ", RstRslt.Fields(0).Value)
            Prt.PutLine(New String(" ", 77) & "1    ", RstRslt.Fields(0).Value)
            Prt.PutLine(New String(" ", 77) & "1    ", RstRslt.Fields(0).Value)
            Prt.PutLine(New String(" ", 77) & "1^   ", RstRslt.Fields(0).Value)
            ln = New String(" ", 10) & "ΕΠΩΝΥΜΙΑ                  " & RstRslt.Fields(5).Value
            Prt.PutLine(ln & New String(" ", 77 - Len(ln)) & "1    ", RstRslt.Fields(0).Value)
            Prt.PutLine(New String(" ", 77) & "1    ", RstRslt.Fields(0).Value)
            ln = New String(" ", 10) & "Τ.Π.Τ.Ε ΙΚΑ               " & RstRslt.Fields(10).Value
            Prt.PutLine(ln & New String(" ", 77 - Len(ln)) & "1    ", RstRslt.Fields(0).Value)
            Prt.PutLine(New String(" ", 77) & "1    ", RstRslt.Fields(0).Value)
            ln = New String(" ", 10) & "Τ.Π.Τ.Ε ΙΚΑ TEKA          " & RstRslt.Fields(13).Value
            Prt.PutLine(ln & New String(" ", 77 - Len(ln)) & "1    ", RstRslt.Fields(0).Value)
            Prt.PutLine(New String(" ", 77) & "1    ", RstRslt.Fields(0).Value)
            ln = New String(" ", 10) & "ΜΙΣΘΟΛΟΓΙΚΉ ΠΕΡΙΟΔΟΣ      " & Mon.Text & "/" & Etos.Text
            Prt.PutLine(ln & New String(" ", 77 - Len(ln)) & "1    ", RstRslt.Fields(0).Value)
            Prt.PutLine(New String(" ", 77) & "1    ", RstRslt.Fields(0).Value)
            ' Cents are shown as currency with two decimals and culture-dependent grouping, for
            ' example 123456 becomes "1,234.56", right-aligned in 12 characters. Anything longer
            ' than 12 characters prints as 12 asterisks.
            Frm = Format(Sums(0, 0) / 100, "####,###0.00")
            If Len(Frm) > 12 Then
                Frm = New String("*", 12)
            Else
                Frm = New String(" ", 12 - Len(Frm)) & Frm
            End If
            ln = New String(" ", 10) & "ΠΟΣΟ ΕΙΣΦΟΡΩΝ             " & Frm
            Prt.PutLine(ln & New String(" ", 77 - Len(ln)) & "1    ", RstRslt.Fields(0).Value)
            Prt.PutLine(New String(" ", 77) & "1    ", RstRslt.Fields(0).Value)
            Frm = Format(Sums(1, 0) / 100, "####,###0.00")
            If Len(Frm) > 12 Then
                Frm = New String("*", 12)
            Else
                Frm = New String(" ", 12 - Len(Frm)) & Frm
            End If
            ln = New String(" ", 10) & "ΠΟΣΟ ΕΙΣΦΟΡΩΝ TEKA        " & Frm
            Prt.PutLine(ln & New String(" ", 77 - Len(ln)) & "1    ", RstRslt.Fields(0).Value)
            Prt.PutLine(New String(" ", 77) & "1    ", RstRslt.Fields(0).Value)
            Frm = Format(Sums(0, 1) / 100, "####,###0.00")
            If Len(Frm) > 12 Then
                Frm = New String("*", 12)
            Else
                Frm = New String(" ", 12 - Len(Frm)) & Frm
            End If
            ln = New String(" ", 10) & "ΠΟΣΟ ΕΙΣΦΟΡΩΝ ΟΙΚΟΔΟΜΙΚΩΝ " & Frm
            Prt.PutLine(ln & New String(" ", 77 - Len(ln)) & "1    ", RstRslt.Fields(0).Value)
            Prt.PutLine(New String(" ", 77) & "1    ", RstRslt.Fields(0).Value)
            Frm = Format(Sums(1, 1) / 100, "####,###0.00")
            If Len(Frm) > 12 Then
                Frm = New String("*", 12)
            Else
                Frm = New String(" ", 12 - Len(Frm)) & Frm
            End If
            ln = New String(" ", 10) & "ΠΟΣΟ ΕΙΣΦΟΡΩΝ ΟΙΚΟΔ.TEKA  " & Frm
            Prt.PutLine(ln & New String(" ", 77 - Len(ln)) & "1    ", RstRslt.Fields(0).Value)
            Prt.PutLine(New String(" ", 77) & "1    ", RstRslt.Fields(0).Value)
            If Val(Mon.Text) = 8 Then
                Frm = Format(Asfalm * 20, "####,###0.00")
                If Len(Frm) > 12 Then
                    Frm = New String("*", 12)
                Else
                    Frm = New String(" ", 12 - Len(Frm)) & Frm
                End If
                ln = New String(" ", 10) & "ΠΟΣΟ ΚΑΤΑΣΚΗΝΩΣΕΩΝ       " & Frm
                Prt.PutLine(ln & New String(" ", 77 - Len(ln)) & "1    ", RstRslt.Fields(0).Value)
                Prt.PutLine(New String(" ", 77) & "1    ", RstRslt.Fields(0).Value)
                ' The grand total adds the four sums in currency units to the month-8 amount,
                ' which is already in whole units and is not divided by 100.
                Frm = Format((Sums(0, 0) + Sums(0, 1) + Sums(1, 0) + Sums(1, 1)) / 100 + Asfalm * 20, "####,###0.00")
                If Len(Frm) > 12 Then
                    Frm = New String("*", 12)
                Else
                    Frm = New String(" ", 12 - Len(Frm)) & Frm
                End If
                ln = New String(" ", 10) & "ΣΥΝΟΛΑ                   " & Frm
                Prt.PutLine(ln & New String(" ", 77 - Len(ln)) & "1    ", RstRslt.Fields(0).Value)
                Prt.PutLine(New String(" ", 77) & "1    ", RstRslt.Fields(0).Value)
            End If
            Prt.PutLine(New String(" ", 77) & "1^   ", RstRslt.Fields(0).Value)
            Prt.PutLine(New String(" ", 77) & "1    ", RstRslt.Fields(0).Value)
            ln = "  Παρακαλώ οπωσδήποτε η καταβολή των εργοδοτικών εισφορών να πραγματοποιηθεί "
            Prt.PutLine(ln & "1    ", RstRslt.Fields(0).Value)
            ln = "          εως και την τελευταία εργάσιμη ημέρα του μήνα στις 14:00           "
            Prt.PutLine(ln & "1    ", RstRslt.Fields(0).Value)
        End If

        ' Returns the cursor to where PrtData left it, so its loop continues on the same row, or
        ' reaches EOF after the final flush.
        RstRslt.MoveNext()
        RstTmp = Nothing
        RstTmp1 = Nothing
    End Sub

    ''' <summary>
    ''' Prints the bank payment request for the company just finished, with lines padded to 90
    ''' columns. Its cursor handling and month-8 count are the same as PrtEbank, but the four sums
    ''' are printed in a different order: (0,0), (1,0), (1,1), (0,1).
    ''' </summary>
    Private Sub PrtTrap(ByVal Prt As Lbprint, ByRef Sums(,) As Integer, ByVal Ocomp As String)
        Dim RstTmp As Recordset = New ADODB.Recordset
        Dim RstTmp1 As Recordset = New ADODB.Recordset
        Dim ln As String
        Dim Frm As String
        Dim Asfalm As Integer = 0

        If Val(Mon.Text) = 8 Then
            RstTmp.Open("Select Distinct Left(Eafm,9) From KinsApd Inner Join Ergaz On KinsApd.Ccode=Ergaz.Ccode And KinsApd.Ecode=Ergaz.Ecode Where Ekad<>'0810' And Apaket<>'210' And Eapd=1 And Eypalorom<=2 And KinsApd.Ccode='" & Ocomp & "' And Aetos=" & Etos.Text & " And Amonth=" & Trim(Mon.Text), MisCon, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockReadOnly)
            Asfalm = RstTmp.RecordCount
            RstTmp.Close()
            RstTmp.Open("Select Distinct Ecode From OikApd Where Ccode='" & Ocomp & "' And Aetos=" & Etos.Text & " And Amonth=" & Trim(Mon.Text), MisCon, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockReadOnly)
            Asfalm = Asfalm + RstTmp.RecordCount
            RstTmp.Close()
        End If

        ' Moves to the finished company's last row; the MoveNext below undoes it.
        If RstRslt.EOF Then RstRslt.MoveLast() Else RstRslt.MovePrevious()

        RstTmp1.Open("Select Sum(AergazAx+AergodAx) From KinsApd Where Ccode='" & RstRslt.Fields(0).Value & "' And Aetos=" & Etos.Text & " And Amonth=" & Val(Mon.Text) & " And AapodType=9 And (Ltrim(KinsApd.Apaket)='025' Or Ltrim(KinsApd.Apaket)='047')", MisCon, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockReadOnly)
        If Not IsDBNull(RstTmp1.Fields(0).Value) Then Sums(0, 0) = Sums(0, 0) + RstTmp1.Fields(0).Value
        RstTmp1.Close()

        ' Nothing is printed when all totals and the month-8 count are zero.
        If Sums(0, 0) + Sums(0, 1) + Sums(1, 0) + Sums(1, 1) <> 0 Or Asfalm <> 0 Then
            ln = "Προς την " & RstRslt.Fields(9).Value
            Prt.PutLine(ln & New String(" ", 90 - Len(ln)) & "1    ", RstRslt.Fields(0).Value)
            Prt.PutLine("Κατάστημα " & New String(" ", 80) & "  1    ", RstRslt.Fields(0).Value)
            Prt.PutLine(New String(" ", 90) & "1    ", RstRslt.Fields(0).Value)
            Prt.PutLine(New String(" ", 90) & "1    ", RstRslt.Fields(0).Value)
            Prt.PutLine(New String(" ", 66) & "Ημερομηνία:" & Format(Sdate, "dd/MM/yyyy") & "  1    ", RstRslt.Fields(0).Value)
            Prt.PutLine(New String(" ", 90) & "1    ", RstRslt.Fields(0).Value)
            Prt.PutLine(New String(" ", 90) & "1    ", RstRslt.Fields(0).Value)
            Prt.PutLine(New String(" ", 2) & "Παρακαλώ γιά την καταβολή στο Ι.Κ.Α. των εργοδοτικών εισφορών με τα παρακάτω στοιχεία" & New String(" ", 3) & "1    ", RstRslt.Fields(0).Value)
            Prt.PutLine(New String(" ", 90) & "1    ", RstRslt.Fields(0).Value)
            Prt.PutLine(New String(" ", 90) & "1    ", RstRslt.Fields(0).Value)
            Prt.PutLine(New String(" ", 32) & "ΣΤΟΙΧΕΙΑ ΚΑΤΑΒΟΛΗΣ ΕΙΣΦΟΡΩΝ" & New String(" ", 31) & "1^   ", RstRslt.Fields(0).Value)
            Prt.PutLine(New String(" ", 90) & "1    ", RstRslt.Fields(0).Value)
            ln = New String(" ", 10) & "Α.Φ.Μ.                    " & RstRslt.Fields(7).Value
            Prt.PutLine(ln & New String(" ", 90 - Len(ln)) & "1    ", RstRslt.Fields(0).Value)
            ln = New String(" ", 10) & "ΛΟΓΑΡΙΑΣΜΟΣ ΠΙΣΤΩΣΗΣ      " & RstRslt.Fields(8).Value
            Prt.PutLine(ln & New String(" ", 90 - Len(ln)) & "1    ", RstRslt.Fields(0).Value)
            Frm = Format(Sums(0, 0) / 100, "####,###0.00")
            If Len(Frm) > 12 Then
                Frm = New String("*", 12)
            Else
                Frm = New String(" ", 12 - Len(Frm)) & Frm
            End If
            ln = New String(" ", 10) & "ΠΟΣΟ ΕΙΣΦΟΡΩΝ             " & Frm
            Prt.PutLine(ln & New String(" ", 90 - Len(ln)) & "1    ", RstRslt.Fields(0).Value)
            Frm = Format(Sums(1, 0) / 100, "####,###0.00")
            If Len(Frm) > 12 Then
                Frm = New String("*", 12)
            Else
                Frm = New String(" ", 12 - Len(Frm)) & Frm
            End If
            ln = New String(" ", 10) & "ΠΟΣΟ ΕΙΣΦΟΡΩΝ TEKA        " & Frm
            Prt.PutLine(ln & New String(" ", 90 - Len(ln)) & "1    ", RstRslt.Fields(0).Value)
            Frm = Format(Sums(1, 1) / 100, "####,###0.00")
            If Len(Frm) > 12 Then
                Frm = New String("*", 12)
            Else
                Frm = New String(" ", 12 - Len(Frm)) & Frm
            End If
            ln = New String(" ", 10) & "ΠΟΣΟ ΕΙΣΦΟΡΩΝ ΟΙΚΟΔ.TEKAΝ " & Frm
            Prt.PutLine(ln & New String(" ", 90 - Len(ln)) & "1    ", RstRslt.Fields(0).Value)
            Frm = Format(Sums(0, 1) / 100, "####,###0.00")
            If Len(Frm) > 12 Then
                Frm = New String("*", 12)
            Else
                Frm = New String(" ", 12 - Len(Frm)) & Frm
            End If
            ln = New String(" ", 10) & "ΠΟΣΟ ΕΙΣΦΟΡΩΝ ΟΙΚΟΔΟΜΙΚΩΝ " & Frm
            Prt.PutLine(ln & New String(" ", 90 - Len(ln)) & "1    ", RstRslt.Fields(0).Value)
            If Val(Mon.Text) = 8 Then
                Frm = Format(Asfalm * 20, "####,###0.00")
                If Len(Frm) > 12 Then
                    Frm = New String("*", 12)
                Else
                    Frm = New String(" ", 12 - Len(Frm)) & Frm
                End If
                ln = New String(" ", 10) & "ΠΟΣΟ ΚΑΤΑΣΚΗΝΩΣΕΩΝ        " & Frm
                Prt.PutLine(ln & New String(" ", 90 - Len(ln)) & "1    ", RstRslt.Fields(0).Value)
                Frm = Format(((Sums(0, 0) + Sums(0, 1) + Sums(1, 0) + Sums(1, 1)) / 100) + Asfalm * 20, "####,###0.00")
                If Len(Frm) > 12 Then
                    Frm = New String("*", 12)
                Else
                    Frm = New String(" ", 12 - Len(Frm)) & Frm
                End If
                ln = New String(" ", 10) & "ΣΥΝΟΛΟ                   " & Frm
                Prt.PutLine(ln & New String(" ", 90 - Len(ln)) & "1    ", RstRslt.Fields(0).Value)
            End If
            ln = New String(" ", 10) & "ΚΩΔΙΚΟΣ ΕΙΣΠΡΑΞΗΣ        20101 ΕΙΣΦΟΡΕΣ ΥΠΕΡ Ι.Κ.Α."
            Prt.PutLine(ln & New String(" ", 90 - Len(ln)) & "1    ", RstRslt.Fields(0).Value)
            Frm = ""
            ' The employer number is the up to 20 characters after "0001" in Camt. For
            ' "0001123456789" this gives "123456789". Without "0001" the line prints an empty
            ' value.
            Dim Coff As Byte = InStr(RstRslt.Fields(6).Value, "0001")
            If Coff <> 0 Then
                Frm = Mid(RstRslt.Fields(6).Value, Coff + 4, 20)
            End If
            ln = New String(" ", 10) & "ΑΡΙΘΜΟΣ ΜΗΤΡΩΟΥ ΕΡΓΟΔΟΤΗ " & Frm
            Prt.PutLine(ln & New String(" ", 90 - Len(ln)) & "1    ", RstRslt.Fields(0).Value)
            ln = New String(" ", 10) & "Τ.Π.Τ.Ε ΙΚΑ              " & RstRslt.Fields(10).Value
            Prt.PutLine(ln & New String(" ", 90 - Len(ln)) & "1    ", RstRslt.Fields(0).Value)
            ln = New String(" ", 10) & "Τ.Π.Τ.Ε ΙΚΑ TEKA         " & RstRslt.Fields(13).Value
            Prt.PutLine(ln & New String(" ", 90 - Len(ln)) & "1    ", RstRslt.Fields(0).Value)
            Frm = "ΔΙΑΣΤΗΜΑ " & Mon.Text & "/" & Etos.Text
            ln = New String(" ", 10) & "ΜΙΣΘΟΛΟΓΙΚΉ ΠΕΡΙΟΔΟΣ     " & Frm
            Prt.PutLine(ln & New String(" ", 90 - Len(ln)) & "1    ", RstRslt.Fields(0).Value)
            ln = New String(" ", 10) & "ΕΠΩΝΥΜΙΑ                 " & RstRslt.Fields(5).Value
            Prt.PutLine(ln & New String(" ", 90 - Len(ln)) & "1    ", RstRslt.Fields(0).Value)
            Prt.PutLine(New String(" ", 90) & "1    ", RstRslt.Fields(0).Value)
            Prt.PutLine(New String(" ", 90) & "1    ", RstRslt.Fields(0).Value)
            Prt.PutLine(New String(" ", 10) & "Το αντιστοιχο ποσό ΕΥΡΩ θα λάβετε με " & New String(" ", 43) & "1    ", RstRslt.Fields(0).Value)
            Prt.PutLine(New String(" ", 90) & "1    ", RstRslt.Fields(0).Value)
            ln = New String(" ", 10) & "ΧΡΕΩΣΗ ΤΟΥ ΛΟΓΑΡΙΑΣΜΟΥ ΑΡΙΘΜΟΣ " & RstRslt.Fields(8).Value
            Prt.PutLine(ln & New String(" ", 90 - Len(ln)) & "1    ", RstRslt.Fields(0).Value)
            Prt.PutLine(New String(" ", 90) & "1    ", RstRslt.Fields(0).Value)
            Prt.PutLine(New String(" ", 10) & "ΚΑΤΑΒΟΛΗ ΜΕΤΡΗΤΩΝ" & New String(" ", 63) & "1    ", RstRslt.Fields(0).Value)
            Prt.PutLine(New String(" ", 90) & "1    ", RstRslt.Fields(0).Value)
            Prt.PutLine(New String(" ", 90) & "1    ", RstRslt.Fields(0).Value)
            Prt.PutLine(New String(" ", 75) & "O Αιτών" & New String(" ", 8) & "1#   ", RstRslt.Fields(0).Value)
        End If
        RstRslt.MoveNext()
        RstTmp = Nothing
        RstTmp1 = Nothing
    End Sub

    Private Sub Tools_ButtonClick(ByVal eventSender As System.Object, _
                  ByVal eventArgs As System.EventArgs) Handles Button2.Click, Button3.Click, Button1.Click

        ' The button's position in its owning tool strip picks the action. Positions 0 and 1 print
        ' and 2 closes the form; item 1 is hidden at load.
        Dim Button As System.Windows.Forms.ToolStripItem = eventSender
        Dim Index As Integer = Button.Owner.Items.IndexOf(Button)
        Select Case Index
            Case 0, 1
                Call PrtData()
            Case 2
                Call Exodos()
        End Select
    End Sub

    ''' <summary>
    ''' Lists every company name in Cepon order for multi-selection. PrtData reads ScrStr flag i
    ''' against the i-th company in this same order, so both queries must keep Order By Cepon.
    ''' </summary>
    Private Sub Epilbut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles EpilBut.Click
        Dim i As Short
        Dim the As Short
        Dim curcomp As String = ""
        RstRslt.Open("Select Cepon From Company Order By Cepon", MisCon, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockReadOnly)

        If RstRslt.RecordCount > 0 Then
            RstRslt.MoveFirst()
            Do Until RstRslt.EOF
                curcomp = curcomp & Trim(RstRslt.Fields(0).Value) & "|"
                RstRslt.MoveNext()
            Loop
        End If
        RstRslt.Close()
        If curcomp <> "" Then
            Lbscroll.MdiParent = Main
            Lbscroll.Show()
            ' The list is centred inside the main window's client area.
            the = (MainClWid - Lbscroll.Width) / 2
            i = (MainClHei - Lbscroll.Height) / 2
            Call Lbscroll.InitScroll(the, i, "Επιλογή Εταιρειών", curcomp, True)
        End If

        ' KeyPr is set to F4 so that, when the form regains focus, Activated neither copies a
        ' searched company nor moves focus to the first range box.
        KeyPr = System.Windows.Forms.Keys.F4
    End Sub
End Class
