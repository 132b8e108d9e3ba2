' A Windows form that writes one month's difference records for the year 2022, for every active
' company in a chosen code range and for each of its qualifying employees, into Kins, KinsIst and
' KinsApd. Load fills the control arrays and defaults, the Ccode boxes check each code against
' Company, and UpdBut starts EnhmDiast after a confirmation. EnhmDiast first deletes any earlier
' rows for the same month, range and record kind, so a rerun replaces them rather than adding to
' them. It then walks companies and employees and calls CalcKins per employee, which computes a
' record and saves it through CalcDiff or UpdKins.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Imports ADODB
Partial Public Class CalcEidSkop7
	Inherits System.Windows.Forms.Form
	''' <summary>
	''' Last key code handled by the KeyDown handler; Activated reads it to tell a return from the
	''' F3 search (Keys.F3) from a first opening (0).
	''' </summary>
	Dim KeyPr As Short
	''' <summary>
	''' Control count filled by CountCtrls in Load and passed to the Lbmodule navigation calls on
	''' Enter, Up and Down.
	''' </summary>
	Dim FldCnt As Short
	''' <summary>
	''' Indexed views of Ccode0..Ccode2 and Cepon0..Cepon1, built in Load; the handlers get the
	''' index from the digit in the control name.
	''' </summary>
	Dim Ccode() As System.Windows.Forms.TextBox
	Dim Cepon() As System.Windows.Forms.Label
	Private Sub Mon_Enter(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Mon.Enter

        With Mon
            .SelectionStart = 0
            .SelectionLength = .MaxLength
        End With
	End Sub
	''' <summary>
	''' Keeps the month in 1..12, falling back to the month of Sdate, and enables DPasxa only for
	''' month 4 and DXrist only for month 12. A disabled box is also unchecked, so at most one of
	''' the two can be checked when EnhmDiast runs.
	''' </summary>
	Private Sub Mon_Leave(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Mon.Leave

        FixNumTxt(Mon, 0, False)
        If Val(Mon.Text) = 0 Or Val(Mon.Text) > 12 Then Mon.Text = Month(Sdate)
        DPasxa.Enabled = Val(Mon.Text) = 4
        DXrist.Enabled = Val(Mon.Text) = 12
        If DPasxa.Enabled = False Then DPasxa.CheckState = CheckState.Unchecked
        If DXrist.Enabled = False Then DXrist.CheckState = CheckState.Unchecked
	End Sub
	Private Sub Ccode_Enter(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Ccode0.Enter, Ccode1.Enter, Ccode2.Enter

        Dim indexer As Short
        ' The sixth character of the name is the array index, e.g. "Ccode2" gives 2.
        indexer = CShort(Mid(CType(eventSender, System.Windows.Forms.TextBox).Name, 6, 1))
        Select Case indexer
            Case 2
                With Ccode(2)
                    .SelectionStart = 0
                    .SelectionLength = .MaxLength
                End With
        End Select
	End Sub
	Private Sub Ccode_Leave(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Ccode0.Leave, Ccode1.Leave, Ccode2.Leave
		Dim indexer As Short
        Dim Rs As New ADODB.Recordset
		indexer = CShort(Mid(CType(eventSender, System.Windows.Forms.TextBox).Name, 6, 1))
		Select Case indexer
			' The two range ends: a blank code clears its label, a code found in Company shows its
			' Cepon, and an unknown code clears both the box and the label.
			Case 0, 1
                If Trim(Ccode(indexer).Text) = "" Then
                    Cepon(indexer).Text = ""
                Else
                    Rs.Open("Select Cepon From Company Where Ccode='" & Replace(Trim(Ccode(indexer).Text), "'", "''") & "'", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
                    If Rs.RecordCount > 0 Then
                        Cepon(indexer).Text = Rs.Fields(0).Value
                    Else
                        Ccode(indexer).Text = ""
                        Cepon(indexer).Text = ""
                    End If
                    Rs.Close()
                End If
			Case 2
				' The third box is a pattern: it is trimmed and padded with '*' to 10 characters,
				' e.g. "AB" becomes "AB********". EnhmDiast compares it with ten stars to decide
				' whether to add a Like filter.
				Ccode(2).Text = Trim(Ccode(2).Text)
				Ccode(2).Text = Ccode(2).Text & New String("*", 10 - Len(Ccode(2).Text))
		End Select
        Rs = Nothing
	End Sub
	Private Sub ExitBut_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles ExitBut.Click

        Me.Close()
	End Sub
	''' <summary>
	''' Sets the shared CompSel flag, which Load clears when the form opens.
	''' </summary>
	Private Sub CalcEidSkop7_FormClosing(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        CompSel = True
	End Sub
	Private Sub Exodos()
		Me.Close()
	End Sub
	Private Sub Find_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Find.Click
		Dim indexer As Short
		' The fifth character of the button name selects the code box, e.g. "Find1" gives 1. The
		' box gets focus first so that the F3 branch of KeyDown sees it as the active control.
		indexer = CShort(Mid(eventSender.name, 5, 1))
		Ccode(indexer).Focus()
        CalcEidSkop7_KeyDown(Me, New KeyEventArgs(Keys.F3))
	End Sub
	Private Sub CalcEidSkop7_Activated(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Me.Activated
		Dim indexer As Short
        If Me.WindowState = FormWindowState.Minimized Then Exit Sub
		' After the search form has been shown by F3, the code left in Gcode(0) is put into the
		' active code box, validated through Ccode_Leave, and focus moves on: from box 0 to box 1,
		' otherwise to the pattern box.
		If KeyPr = Keys.F3 Then
			If VB.Left(Me.ActiveControl.Name, 5) = "Ccode" Then
                indexer = CShort(Mid(Me.ActiveControl.Name, 6, 1))
                If Trim(Gcode(0)) <> "" Then
                    Ccode(indexer).Text = Trim(Gcode(0))
                    Call Ccode_Leave(Ccode(indexer), New System.EventArgs)
                End If
				If indexer = 0 Then
                    Ccode(1).Focus()
                Else
                    Ccode(2).Focus()
				End If
			End If
		End If
		' With no key recorded, such as on first opening or after a run, focus goes to the first
		' code box.
		If KeyPr = 0 Then
			Ccode(0).Focus()
		End If
	End Sub
    ''' <summary>
    ''' Attached to every control in Load; clicks on controls other than buttons and controls named
    ''' Find... call the form's Activate.
    ''' </summary>
    Private Sub ForAll_Click(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim cntrl As Control
        cntrl = CType(sender, Control)
        If VB.Left(sender.Name, 4) <> "Find" And Not TypeOf sender Is Button Then
            Activate()
        End If
    End Sub
    Private Sub Frm_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Click
        Activate()
    End Sub
	Private Sub CalcEidSkop7_Load(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles MyBase.Load
        Dim ctrlList As New List(Of Control)     'Create a list of controls
        Dim ctr As Control

        ' Walks the tab order with GetNextControl until it returns Nothing, collecting every
        ' control so each can get the shared click handler.
        ctr = GetNextControl(Me, True)      'Fill the list
        ctrlList.Add(ctr)
        Do Until ctr Is Nothing
            ctr = GetNextControl(ctr, True)
            If Not ctr Is Nothing Then
                ctrlList.Add(ctr)
            End If
        Loop

        For Each c As Control In ctrlList
            AddHandler c.Click, AddressOf Me.ForAll_Click
        Next

        ReDim Ccode(2)
        ReDim Cepon(1)
        Ccode(0) = Ccode0
        Ccode(1) = Ccode1
        Ccode(2) = Ccode2
        Cepon(0) = Cepon0
        Cepon(1) = Cepon1
        Me.Top = VB6.TwipsToPixelsY(150)
        Me.Left = VB6.TwipsToPixelsX(160)
        KeyPr = 0
        CompSel = False
        Call FixColors(Me)
        Call CountCtrls(Me, FldCnt)
        Warn0.BackColor = ColorTranslator.FromHtml("&H80FFFF")
        Warn1.BackColor = ColorTranslator.FromHtml("&H80FFFF")

		' The pattern box starts as all stars, which means no Like filter.
		Ccode(2).Text = New String("*", Ccode(2).MaxLength)

        Mon.Text = VB.Month(Sdate)

        DPasxa.Enabled = Val(Mon.Text) = 4
        DXrist.Enabled = Val(Mon.Text) = 12
        ' When Scomp is set, both range ends start as that code and go through the same validation
        ' as typed input.
        If Scomp <> "" Then
            Ccode(0).Text = Scomp
            Ccode_Leave(Ccode(0), New System.EventArgs)
            Ccode(1).Text = Scomp
            Ccode_Leave(Ccode(1), New System.EventArgs)
        End If
	End Sub
	Private Sub CalcEidSkop7_KeyDown(ByVal eventSender As Object, ByVal eventArgs As KeyEventArgs) Handles Me.KeyDown

        Dim KeyCode As Short = eventArgs.KeyCode
        ' Modifier keys sit above the low 16 bits of KeyData, so any Shift, Ctrl or Alt gives a
        ' nonzero value and none of the keys below are handled.
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        If Shift = 0 Then
            Select Case KeyCode
                Case Keys.Enter
                    eventArgs.Handled = True
                    Lbmodule.KeyDown(Me, FldCnt, Me.ActiveControl.TabIndex, True)
                    ' Clearing KeyCode leaves KeyPr at 0 after navigation, so Activated treats the
                    ' next activation as a fresh one.
                    KeyCode = 0
                Case Keys.Up
                    eventArgs.Handled = True
                    Lbmodule.KeyUp(Me, FldCnt, Me.ActiveControl.TabIndex, True)
                    KeyCode = 0
                Case Keys.Down
                    eventArgs.Handled = True
                    Lbmodule.KeyDown(Me, FldCnt, Me.ActiveControl.TabIndex, True)
                    KeyCode = 0
                Case Keys.Escape
                    eventArgs.Handled = True
                    Exodos()
                Case Keys.F3
                    eventArgs.Handled = True
                    ' Only Ccode0 and Ccode1 open the company search; the pattern box does not.
                    If VB.Left(Me.ActiveControl.Name, 5) = "Ccode" AndAlso Mid(Me.ActiveControl.Name, 6, 1) <= 1 Then
                        LbCompSrch.MdiParent = Main
                        LbCompSrch.Show()
                    End If
            End Select
        End If
        KeyPr = KeyCode
	End Sub
	''' <summary>
	''' Runs the whole update: it clears earlier results, then loops over companies and employees,
	''' moves the progress bar by one per company, and shows ErrMess 27 at the end. Any error shows
	''' its description and closes whichever recordsets are still open.
	''' </summary>
	Public Sub EnhmDiast()


		Dim Rs() As ADODB.Recordset
		Dim Rs1 As New ADODB.Recordset
		Dim Rs2 As New ADODB.Recordset
		Dim Cc() As String
		ReDim Rs(1)
		ReDim Cc(2)
		' Rs(1) is the same object as Rs2, which is passed to CalcKins so it reads the current
		' employee row of the inner loop.
		Rs(0) = Rs1
		Rs(1) = Rs2
		On Error GoTo ErrorHandler
		Cc(0) = Ccode(0).Text
		Cc(1) = Ccode(1).Text
		Cc(2) = Ccode(2).Text
		Call FixOria(Cc(0), Cc(1), Cc(2), 10)
		' Single quotes are doubled because the codes are placed inside SQL string literals.
		Cc(0) = Replace(Cc(0), "'", "''")
		Cc(1) = Replace(Cc(1), "'", "''")
		Cc(2) = Replace(Cc(2), "'", "''")
        Dim SQL As String
        ' The deleted Kapod values match what UpdKins writes: 9 for the plain run, 10 with DPasxa
        ' and 11 with DXrist, since UpdKins adds 9 to a Kapod of 0, 1 or 2.
        If DPasxa.CheckState = CheckState.Unchecked And DXrist.CheckState = CheckState.Unchecked Then
            SQL = "Delete From Kins Where Ketos=2022 And Kmonth=" & Trim(Mon.Text) & " And Kapod=9 And Ccode>='" & Cc(0) & "' And Ccode<='" & Cc(1) & "'"
            If Ccode(2).Text <> New String("*", 10) Then
                SQL = SQL & " And Ccode Like '" & Cc(2) & "'"
            End If
            MisCon.Execute(SQL, , CommandTypeEnum.adCmdText)
            SQL = "Delete From KinsIst Where Ietos=2022 And Imonth=" & Trim(Mon.Text) & " And Iapod=9 And Ccode>='" & Cc(0) & "' And Ccode<='" & Cc(1) & "'"
            If Ccode(2).Text <> New String("*", 10) Then
                SQL = SQL & " And Ccode Like '" & Cc(2) & "'"
            End If
            MisCon.Execute(SQL, , CommandTypeEnum.adCmdText)
            SQL = "Delete From KinsApd Where Aetos=2022 And Amonth=" & Trim(Mon.Text) & " And AapodType=9 And Ccode>='" & Cc(0) & "' And Ccode<='" & Cc(1) & "'"
            If Ccode(2).Text <> New String("*", 10) Then
                SQL = SQL & " And Ccode Like '" & Cc(2) & "'"
            End If
            MisCon.Execute(SQL, , CommandTypeEnum.adCmdText)
        End If
        If DPasxa.CheckState = CheckState.Checked Then
            SQL = "Delete From Kins Where Ketos=2022 And Kmonth=" & Trim(Mon.Text) & " And Kapod=10 And Ccode>='" & Cc(0) & "' And Ccode<='" & Cc(1) & "'"
            If Ccode(2).Text <> New String("*", 10) Then
                SQL = SQL & " And Ccode Like '" & Cc(2) & "'"
            End If
            MisCon.Execute(SQL, , CommandTypeEnum.adCmdText)
            SQL = "Delete From KinsIst Where Ietos=2022 And Imonth=" & Trim(Mon.Text) & " And Iapod=10 And Ccode>='" & Cc(0) & "' And Ccode<='" & Cc(1) & "'"
            If Ccode(2).Text <> New String("*", 10) Then
                SQL = SQL & " And Ccode Like '" & Cc(2) & "'"
            End If
            MisCon.Execute(SQL, , CommandTypeEnum.adCmdText)
            SQL = "Delete From KinsApd Where Aetos=2022 And Amonth=" & Trim(Mon.Text) & " And AapodType=10 And Ccode>='" & Cc(0) & "' And Ccode<='" & Cc(1) & "'"
            If Ccode(2).Text <> New String("*", 10) Then
                SQL = SQL & " And Ccode Like '" & Cc(2) & "'"
            End If
            MisCon.Execute(SQL, , CommandTypeEnum.adCmdText)
        End If
        If DXrist.CheckState = CheckState.Checked Then
            SQL = "Delete From Kins Where Ketos=2022 And Kmonth=" & Trim(Mon.Text) & " And Kapod=11 And Ccode>='" & Cc(0) & "' And Ccode<='" & Cc(1) & "'"
            If Ccode(2).Text <> New String("*", 10) Then
                SQL = SQL & " And Ccode Like '" & Cc(2) & "'"
            End If
            MisCon.Execute(SQL, , CommandTypeEnum.adCmdText)
            SQL = "Delete From KinsIst Where Ietos=2022 And Imonth=" & Trim(Mon.Text) & " And Iapod=11 And Ccode>='" & Cc(0) & "' And Ccode<='" & Cc(1) & "'"
            If Ccode(2).Text <> New String("*", 10) Then
                SQL = SQL & " And Ccode Like '" & Cc(2) & "'"
            End If
            MisCon.Execute(SQL, , CommandTypeEnum.adCmdText)
            SQL = "Delete From KinsApd Where Aetos=2022 And Amonth=" & Trim(Mon.Text) & " And AapodType=11 And Ccode>='" & Cc(0) & "' And Ccode<='" & Cc(1) & "'"
            If Ccode(2).Text <> New String("*", 10) Then
                SQL = SQL & " And Ccode Like '" & Cc(2) & "'"
            End If
            MisCon.Execute(SQL, , CommandTypeEnum.adCmdText)
        End If

        ' Reset so that the next activation of the form focuses the first code box.
        KeyPr = 0
        ' Only companies with Cactive=1 inside the range, plus the pattern when it is not all
        ' stars, are processed, in code order.
        SQL = "Select Ccode From Company Where Cactive=1 And Ccode>='" & Cc(0) & "' And Ccode<='" & Cc(1) & "'"
        If Ccode(2).Text <> New String("*", 10) Then
            SQL = SQL & " And Ccode Like '" & Cc(2) & "'"
        End If
        SQL = SQL & "Order By Ccode"
        Rs(0).Open(SQL, MisCon, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockReadOnly)
        If Rs(0).RecordCount > 0 Then
            Probar.Minimum = 0
            Probar.Maximum = Rs(0).RecordCount
            Probar.Value = 0
            Rs(0).MoveFirst()
            Do
                LoadDtComp(Rs(0).Fields(0).Value, 2022)
                ' Employees need Eypalorom<=2 and Eoikodom=0; the plain run with neither box
                ' checked also needs Ekyliom=0 and Ecalctype<>3.
                SQL = "Select Ergaz.* From Ergaz Where Ccode='" & Rs(0).Fields(0).Value & "' And Eypalorom<=2 And Eoikodom=0" & IIf(DPasxa.CheckState = CheckState.Unchecked And DXrist.CheckState = CheckState.Unchecked, " And Ekyliom=0 And Ecalctype<>3", "") & " Order By Ccode,Ecode"
                Rs(1).Open(SQL, MisCon, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockReadOnly)
                If Rs(1).RecordCount > 0 Then
                    Rs(1).MoveFirst()
                    Do
                        Call CalcKins(Rs2)
                        Rs(1).MoveNext()
                    Loop Until Rs(1).EOF
                End If
                Rs(1).Close()
                Rs(0).MoveNext()
                Probar.Value = Probar.Value + 1
            Loop Until Rs(0).EOF
        End If
        Rs(0).Close()
		Rs(0) = Nothing
		Rs(1) = Nothing
		Call ErrMess(27, "", "", 0)
		Exit Sub
ErrorHandler: 
        MsgBox(Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
        If Rs(1).State <> ObjectStateEnum.adStateClosed Then Rs(1).Close()
        If Rs(0).State <> ObjectStateEnum.adStateClosed Then Rs(0).Close()
	End Sub
	''' <summary>
	''' Builds the new record for the employee row in Rslt1 for the month in Mon. With neither box
	''' checked it computes a full record and either saves it or saves its difference from the
	''' existing record; with DPasxa or DXrist it computes Kapod 1 or 2 and saves it directly.
	''' </summary>
	Private Sub CalcKins(ByRef Rslt1 As ADODB.Recordset)


		Dim KinCalc As Kinrec
		Dim Kin As Kinrec
		KinCalc.Initialize()
		Kin.Initialize()
		Dim Imee As Integer
		Dim Ikat As Integer
		If DPasxa.CheckState = CheckState.Unchecked And DXrist.CheckState = CheckState.Unchecked Then
			Kin.Ccode = Rslt1.Fields(0).Value
			Kin.Ecode = Rslt1.Fields(1).Value
			Kin.Ketos = 2022
			Kin.Kmonth = CByte(Val(Mon.Text))
			Kin.Kapod = 0
			' Looks for the existing Kapod 0 record and, failing that, a Kapod 6 one; the code
			' treats a Ketos of zero after the load as no record found.
			Call LoadKinKin(Kin, False, True, True, True, False, False, False, False)
			If Kin.Ketos = 0 Then
				Kin.Ccode = Rslt1.Fields(0).Value
				Kin.Ecode = Rslt1.Fields(1).Value
				Kin.Ketos = 2022
				Kin.Kmonth = CByte(Val(Mon.Text))
				Kin.Kapod = 6 'διαφορα τακτικων
				Call LoadKinKin(Kin, False, True, True, True, False, False, False, False)
			End If
			KinCalc.Ketos = 2022
			KinCalc.Kmonth = CByte(Val(Mon.Text))
			KinCalc.Kapod = 0
			If Kin.Ketos <> 0 Then
				' An existing record is reworked only when it carries an Iapenerg or Ienerg date.
				' Hours 0-4 are zeroed, 5-7 only when IyperCalc is 0, and pay is recalculated with
				' CalcMis.
				If Trim(Kin.Iapenerg) <> "" Or Trim(Kin.Ienerg) <> "" Then
					Kin.Khours(0) = 0
					Kin.Khours(1) = 0
					Kin.Khours(2) = 0
					Kin.Khours(3) = 0
					Kin.Khours(4) = 0
					If Kin.IyperCalc = 0 Then
						Kin.Khours(5) = 0
						Kin.Khours(6) = 0
						Kin.Khours(7) = 0
					End If
					' Kprim or Kisol values are cleared with their year and month arrays, and
					' CalcAPI then runs on the cleared record.
					If Kin.Kprim <> 0 Or Kin.Kisol <> 0 Then
						Kin.Kprim = 0
						Kin.Kisol = 0
						Kin.KprEt(0) = 0
						Kin.KprEt(1) = 0
						Kin.KprMon(0) = 0
						Kin.KprMon(1) = 0
						Kin.KisEt(0) = 0
						Kin.KisEt(1) = 0
						Kin.KisMon(0) = 0
						Kin.KisMon(1) = 0
						Call CalcAPI(Kin, False, False, False)
					End If
					Call CalcMis(Kin, 1, False, False, False)
					Call LoadKinErg(KinCalc, Rslt1, True, False, True, False, False)
					' The new record starts from the employee row with the dates, Kepid and Kprog
					' cleared and Iekath set to 3 before InitMisth runs.
					KinCalc.Kepid = ""
					KinCalc.Kprog(0) = Date.FromOADate(0)
					KinCalc.Kprog(1) = Date.FromOADate(0)
					KinCalc.Iapenerg = ""
					KinCalc.Ienerg = ""
					KinCalc.Iekath = 3
					Call InitMisth(KinCalc, Rslt1, True, True, False)
					' For Iepan=1 in months 6-10 the existing Khmeres and Kdays are taken off,
					' Khmeres is capped at 25000 and Kmisthos is scaled from it. For example,
					' Khmeres 12500 gives RoundNum(53400*0.5)=26700.
					If KinCalc.Iepan = 1 And KinCalc.Kmonth >= 6 And KinCalc.Kmonth <= 10 Then
                        KinCalc.Khmeres = KinCalc.Khmeres - Kin.Khmeres
                        KinCalc.Kdays = KinCalc.Kdays - Kin.Kdays
                        If KinCalc.Khmeres > 25000 Then KinCalc.Khmeres = 25000
                        KinCalc.Kmisthos = RoundNum(53400 * (KinCalc.Khmeres / 25000), 0)
						Call CalcMis(KinCalc, 0, False, False, False)
					Else
						Call CalcMis(KinCalc, 1, False, False, False)
					End If
					' The dates are restored after the calculation so UpdKins can write them into
					' the Aapo/Aeos fields.
					KinCalc.Iapenerg = Kin.Iapenerg
					KinCalc.Ienerg = Kin.Ienerg
					' A plain existing record with Iepan 0 is saved as a difference; a Kapod 6
					' record or an Iepan employee is saved as the whole new record.
					If Kin.Kapod <> 6 And KinCalc.Iepan = 0 Then
						Call CalcDiff(Kin, KinCalc)
					Else
						Call UpdKins(KinCalc)
					End If
				End If
			Else
				Call LoadKinErg(KinCalc, Rslt1, True, False, True, False, False)
				KinCalc.Kepid = ""
				KinCalc.Kprog(0) = Date.FromOADate(0)
				KinCalc.Kprog(1) = Date.FromOADate(0)
				' With no existing record, the dates come from LoadEnergDates, and a record is
				' produced only if one of them is set.
				Call LoadEnergDates(KinCalc.Ccode, KinCalc.Ecode, 2022, Val(Trim(Mon.Text)), KinCalc.Iapenerg, KinCalc.Ienerg, True, KinCalc.Iepan)
				If Trim(KinCalc.Iapenerg) <> "" Or Trim(KinCalc.Ienerg) <> "" Then
					' And binds tighter than Or, so the employee qualifies if Iproslipsi(0) is not
					' after this month and Iapoxorisi(0) is blank or not before it. For example,
					' with Kmonth 4, "20210301" passes the first test, while an Iapoxorisi of
					' "20220315" fails the second because month 3 is before 4.
					If (Val(VB.Left(KinCalc.Iproslipsi(0), 4)) < KinCalc.Ketos Or Val(VB.Left(KinCalc.Iproslipsi(0), 4)) = KinCalc.Ketos And Val(Mid(KinCalc.Iproslipsi(0), 5, 2)) <= KinCalc.Kmonth) And (KinCalc.Iapoxorisi(0) = "" Or (KinCalc.Iapoxorisi(0) <> "" And (Val(VB.Left(KinCalc.Iapoxorisi(0), 4)) > KinCalc.Ketos Or Val(VB.Left(KinCalc.Iapoxorisi(0), 4)) = KinCalc.Ketos And Val(Mid(KinCalc.Iapoxorisi(0), 5, 2)) >= KinCalc.Kmonth))) Then
						Kin.Iapenerg = KinCalc.Iapenerg
						Kin.Ienerg = KinCalc.Ienerg
						KinCalc.Iapenerg = ""
						KinCalc.Ienerg = ""
						KinCalc.Iekath = 3
						Call InitMisth(KinCalc, Rslt1, True, True, False)
						If KinCalc.Iepan = 1 And KinCalc.Kmonth >= 6 And KinCalc.Kmonth <= 10 Then
                            If KinCalc.Khmeres > 25000 Then KinCalc.Khmeres = 25000
                            KinCalc.Kmisthos = RoundNum(53400 * (KinCalc.Khmeres / 25000), 0)
							Call CalcMis(KinCalc, 0, False, False, False)
						Else
							Call CalcMis(KinCalc, 1, False, False, False)
						End If
						KinCalc.Iapenerg = Kin.Iapenerg
						KinCalc.Ienerg = Kin.Ienerg
						Call CalcDiff(Kin, KinCalc)
					End If
				End If
			End If
		End If
		' Mon.Text is compared with 4 by value because Option Strict is off.
		If Mon.Text = 4 And DPasxa.CheckState = CheckState.Checked Then
			KinCalc.Ketos = 2022
			KinCalc.Kmonth = 4
			KinCalc.Kapod = 1 'Πασχαλιάτικα 
			Call LoadKinErg(KinCalc, Rslt1, True, False, True, False, False)
			' The employee must have a non-blank Iproslipsi(0) not after this month, and either a
			' blank Iapoxorisi(0) or one whose year is at least Ketos; its month is not checked
			' here.
			If (Val(VB.Left(KinCalc.Iproslipsi(0), 4)) < KinCalc.Ketos Or Val(VB.Left(KinCalc.Iproslipsi(0), 4)) = KinCalc.Ketos And Val(Mid(KinCalc.Iproslipsi(0), 5, 2)) <= KinCalc.Kmonth) And KinCalc.Iproslipsi(0) <> "" And (Val(VB.Left(KinCalc.Iapoxorisi(0), 4)) >= KinCalc.Ketos And KinCalc.Iapoxorisi(0) <> "" Or KinCalc.Iapoxorisi(0) = "") Then
				KinCalc.Imee = 0
				KinCalc.Kepid = ""
				KinCalc.Kprog(0) = Date.FromOADate(0)
				KinCalc.Kprog(1) = Date.FromOADate(0)
				KinCalc.SynRst = 0
				KinCalc.SynYper = 0
				KinCalc.Iekath = 3
				Call CalcDays(KinCalc, Imee, Ikat, False, False, True, True, False, True, True, True)
				Call CalcHmAsf(KinCalc)
				' CalcMis gets mode 1 here and mode 0 in the month 12 branch.
				Call CalcMis(KinCalc, 1, False, False, False)
				Call UpdKins(KinCalc)
			End If
		End If
		If Mon.Text = 12 And DXrist.CheckState = CheckState.Checked Then
			KinCalc.Ketos = 2022
			KinCalc.Kmonth = 12
			KinCalc.Kapod = 2
			Call LoadKinErg(KinCalc, Rslt1, True, False, True, False, False)
			If (Val(VB.Left(KinCalc.Iproslipsi(0), 4)) < KinCalc.Ketos Or Val(VB.Left(KinCalc.Iproslipsi(0), 4)) = KinCalc.Ketos And Val(Mid(KinCalc.Iproslipsi(0), 5, 2)) <= KinCalc.Kmonth) And KinCalc.Iproslipsi(0) <> "" And (Val(VB.Left(KinCalc.Iapoxorisi(0), 4)) >= KinCalc.Ketos And KinCalc.Iapoxorisi(0) <> "" Or KinCalc.Iapoxorisi(0) = "") Then
				KinCalc.Imee = 0
				KinCalc.Kepid = ""
				KinCalc.Kprog(0) = Date.FromOADate(0)
				KinCalc.Kprog(1) = Date.FromOADate(0)
				KinCalc.SynRst = 0
				KinCalc.SynYper = 0
				KinCalc.Iekath = 3
				Call CalcDays(KinCalc, Imee, Ikat, False, False, True, True, False, True, True, True)
				Call CalcHmAsf(KinCalc)
				Call CalcMis(KinCalc, 0, False, False, False)
				Call UpdKins(KinCalc)
			End If
		End If
	End Sub
	''' <summary>
	''' Turns CalcKin into a difference by subtracting the existing record Kin. Most per-item
	''' amounts are floored at zero. Nothing is saved if a matched entry has fewer days than the
	''' existing one.
	''' </summary>
	Private Sub CalcDiff(ByRef Kin As Kinrec, ByRef CalcKin As Kinrec)


		Dim Igod As Integer
		Dim Iapod As Integer
		Dim Ipr As Integer
		Dim Ix As Integer
        Dim Ok As Boolean

        Ok = True
        ' The KdtAsth terms add (first minus the other five) times 100 to the subtraction. For
        ' example, KdtAsth(0)=5 and KdtAsth(1)=2 with the rest zero takes off another 300.
        CalcKin.Khmeres = CalcKin.Khmeres - Kin.Khmeres - (Kin.KdtAsth(0) - Kin.KdtAsth(1) - Kin.KdtAsth(2) - Kin.KdtAsth(3) - Kin.KdtAsth(4) - Kin.KdtAsth(5)) * 100
        CalcKin.Khour = CalcKin.Khour - Kin.Khour - (Kin.KhrAsth(0) - Kin.KhrAsth(1) - Kin.KhrAsth(2) - Kin.KhrAsth(3) - Kin.KhrAsth(4) - Kin.KhrAsth(5)) * 100
		CalcKin.Kdays = CalcKin.Kdays - Kin.Kdays
		For Ix = 0 To 11
            CalcKin.Khours(Ix) = CalcKin.Khours(Ix) - Kin.Khours(Ix)
            If CalcKin.Khours(Ix) < 0 Then CalcKin.Khours(Ix) = 0
            CalcKin.Kaxia(Ix) = CalcKin.Kaxia(Ix) - Kin.Kaxia(Ix)
            If CalcKin.Kaxia(Ix) < 0 Then CalcKin.Kaxia(Ix) = 0
			' The existing record's two columns are both taken from column 0 of the new one,
			' without a floor at zero.
			CalcKin.KergazAx(Ix, 0) = CalcKin.KergazAx(Ix, 0) - Kin.KergazAx(Ix, 0) - Kin.KergazAx(Ix, 1)
			CalcKin.KergodAx(Ix, 0) = CalcKin.KergodAx(Ix, 0) - Kin.KergodAx(Ix, 0) - Kin.KergodAx(Ix, 1)
		Next Ix

		For Ix = 0 To 4
            CalcKin.KepidAxia(Ix) = CalcKin.KepidAxia(Ix) - Kin.KepidAxia(Ix)
            If CalcKin.KepidAxia(Ix) < 0 Then CalcKin.KepidAxia(Ix) = 0
		Next Ix
		For Ix = 0 To 29
			CalcKin.Ksposo(Ix, 0) = CalcKin.Ksposo(Ix, 0) - Kin.Ksposo(Ix, 0) - Kin.Ksposo(Ix, 1)
		Next Ix
		CalcKin.KepidAx = CalcKin.KepidAx - Kin.KepidAx
        CalcKin.Kmisthos = CalcKin.Kmisthos - Kin.Kmisthos - Kin.Kaxia3 - Kin.Kepidoma
        CalcKin.KprosDoro = CalcKin.KprosDoro - Kin.KprosDoro
        If CalcKin.KprosDoro < 0 Then CalcKin.KprosDoro = 0
        CalcKin.Kmee(0) = CalcKin.Kmee(0) - Kin.Kmee(0)
        If CalcKin.Kmee(0) < 0 Then CalcKin.Kmee(0) = 0
        CalcKin.Kmee(1) = CalcKin.Kmee(1) - Kin.Kmee(1)
        If CalcKin.Kmee(1) < 0 Then CalcKin.Kmee(1) = 0
        CalcKin.KapodTakt = CalcKin.KapodTakt - Kin.KapodTakt
        CalcKin.KapodEk = CalcKin.KapodEk - Kin.KapodEk

		CalcKin.Keee = 0
		CalcKin.Kfmy(0) = 0
		CalcKin.Kfmy(1) = 0
		' Entries sharing an Apaket are merged into the first one: later duplicates add their days
		' and amounts to it and are marked with Atype -1, and the merged entry loses its Aapo/Aeos
		' dates.
		For Ipr = 0 To 58
			If CalcKin.Atype(Ipr) <> -1 Then
				CalcKin.Aeee(Ipr) = 0
				For Ix = Ipr + 1 To 59
					If CalcKin.Apaket(Ipr) = CalcKin.Apaket(Ix) And CalcKin.Atype(Ix) <> -1 Then
						CalcKin.Adays(Ipr) = CalcKin.Adays(Ipr) + CalcKin.Adays(Ix)
						CalcKin.Aapod(Ipr) = CalcKin.Aapod(Ipr) + CalcKin.Aapod(Ix)
						CalcKin.AergazAx(Ipr) = CalcKin.AergazAx(Ipr) + CalcKin.AergazAx(Ix)
						CalcKin.AergodAx(Ipr) = CalcKin.AergodAx(Ipr) + CalcKin.AergodAx(Ix)
						CalcKin.Amee(Ipr) = CalcKin.Amee(Ipr) + CalcKin.Amee(Ix)
						CalcKin.Aapo(Ipr) = ""
						CalcKin.Aeos(Ipr) = ""
						CalcKin.Atype(Ix) = -1
					End If
				Next Ix
			End If
		Next Ipr

		For Igod = 0 To 59
			If Trim(CalcKin.Apaket(Igod)) <> "" Then
				CalcKin.Aeee(Igod) = 0
				For Iapod = 0 To 59
					' An existing entry matches on the same Apaket and either the same Atype, or
					' an existing Atype of 6 or 11 against a new Atype of 0.
					If CalcKin.Apaket(Igod) = Kin.Apaket(Iapod) And (CalcKin.Atype(Igod) = Kin.Atype(Iapod) Or (Kin.Atype(Iapod) = 6 Or Kin.Atype(Iapod) = 11) And CalcKin.Atype(Igod) = 0) Then
                        If CalcKin.Adays(Igod) < Kin.Adays(Iapod) Then
                            MsgBox("Λανθασμένες ημέρες Α.Π.Δ. - Εργαζόμενος " & CalcKin.Ecode, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
                            Ok = False
                            ' Leaves only the inner loop; the Ok check below also ends the outer
                            ' one, so UpdKins is skipped for this employee.
                            Exit For
                        End If
                        CalcKin.Adays(Igod) = CalcKin.Adays(Igod) - Kin.Adays(Iapod)
                        CalcKin.Aapod(Igod) = CalcKin.Aapod(Igod) - Kin.Aapod(Iapod)
						CalcKin.AergazAx(Igod) = CalcKin.AergazAx(Igod) - Kin.AergazAx(Iapod)
						CalcKin.AergodAx(Igod) = CalcKin.AergodAx(Igod) - Kin.AergodAx(Iapod)
						CalcKin.Amee(Igod) = CalcKin.Amee(Igod) - Kin.Amee(Iapod)
						' An entry whose employee and employer amounts net to zero is dropped by
						' setting Atype to -1.
						If CalcKin.AergazAx(Igod) + CalcKin.AergodAx(Igod) = 0 Then
							CalcKin.Atype(Igod) = -1
						Else
							If Kin.Aapod(Iapod) <> 0 And Trim(CalcKin.Apaket(Igod)) <> "047" And Kin.EergTyp >= 1 And Kin.EergTyp <= 3 And Trim(CalcKin.Dpaket(Igod)) <> "" Then
								CalcKin.Apaket(Igod) = CalcKin.Dpaket(Igod)
							End If
						End If
					End If
				Next Iapod
                If Not Ok Then Exit For
			End If
		Next Igod
        If Ok Then UpdKins(CalcKin)
	End Sub
	''' <summary>
	''' Stamps the date fields and moves Kapod into the 9..11 range before saving. A record with
	''' zero Khmeres is not saved.
	''' </summary>
	Private Sub UpdKins(ByRef CalcKin As Kinrec)


		Dim I As Integer
		For I = 0 To 59
			If Trim(CalcKin.Apaket(I)) <> "" And CalcKin.Kapod = 0 Then
				' Iapenerg/Ienerg are read as year in characters 1-4, month in 5-6 and day in 7-8,
				' and are stored as day, month, year only when they fall in the record's own
				' month. For example, "20220415" for month 4 of 2022 becomes "15042022".
				If Val(Mid(CalcKin.Iapenerg, 5, 2)) = CalcKin.Kmonth And Val(Mid(CalcKin.Iapenerg, 1, 4)) = CalcKin.Ketos Then
					CalcKin.Aapo(I) = Mid(CalcKin.Iapenerg, 7, 2) & Mid(CalcKin.Iapenerg, 5, 2) & Mid(CalcKin.Iapenerg, 1, 4)
				End If
				If Val(Mid(CalcKin.Ienerg, 5, 2)) = CalcKin.Kmonth And Val(Mid(CalcKin.Ienerg, 1, 4)) = CalcKin.Ketos Then
					CalcKin.Aeos(I) = Mid(CalcKin.Ienerg, 7, 2) & Mid(CalcKin.Ienerg, 5, 2) & Mid(CalcKin.Ienerg, 1, 4)
				End If
			End If
		Next I
		' Kapod 0, 1 and 2 become 9, 10 and 11, the values EnhmDiast deletes before a rerun.
		CalcKin.Kapod = CalcKin.Kapod + 9
        If CalcKin.Khmeres = 0 Then
            Exit Sub
        End If
        CalcKin.KposDec = 0
        CalcKin.KposMon = 0

        ' The four writes run in this order for every saved record.
        InsertBasics(CalcKin)
        UpdateKins(CalcKin)
		UpdateKinsIst(CalcKin)
		UpdateKinsApd(CalcKin)
	End Sub
	Private Sub UpdBut_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles UpdBut.Click
		' The run starts only if the user answers Yes to the warning.
		If MsgBox("Το πρόγραμμα θα ενημερώσει με κινήσεις τις διαφορές των τακτικών του " & Trim(Mon.Text) & "ου μήνα λόγω αναστολών. ΠΡΕΠΕΙ ΝΑ ΕΧΕΤΕ ΚΑΤΑΧΩΡΗΣΕΙ ΗΔΗ ΤΙΣ ΚΙΝΗΣΕΙΣ ΤΑΚΤΙΚΩΝ ΤΟΥ " & Trim(Mon.Text) & "ου ΜΗΝΑ ΠΟΥ ΑΦΟΡΟΥΝ ΤΟΝ ΕΡΓΟΔΟΤΗ.", MsgBoxStyle.YesNo Or MsgBoxStyle.Critical, "") = MsgBoxResult.Yes Then
			Call EnhmDiast()
		End If
	End Sub
End Class
