' A form that takes a company code and rewrites the employee and employer contribution amounts of
' that company's type-11 pay entries for a fixed year and month, using the rates stored for a
' later fixed year and month. A typed code is checked against the Company table when the field
' loses focus. F3 opens the company search form, and its choice is read back from Gcode(0) when
' this form is activated again. F10 or the first toolbar button runs the recalculation. Rslt0 and
' Rslt1 are shared, so each open must be closed before the next one.
Option Strict Off
Option Explicit On

Imports ADODB
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Public Class FixDxApozAd
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Used by both Ccode_Leave and CalcData. It is set to Nothing on closing, after which
	''' Ccode_Leave returns at once.
	''' </summary>
	Private Rslt0 As New Recordset
    Private Rslt1 As New Recordset
	''' <summary>
	''' KeyPr keeps the last key code left by KeyDown, and Activated reads it. FldCnt comes from
	''' CountCtrls and is passed to the focus-moving helpers.
	''' </summary>
	Dim KeyPr, FldCnt As Short
	Dim Sql As String

	Private Sub Ccode_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ccode.Leave

		If IsNothing(Rslt0) Then Return
		If Trim(Ccode.Text) = "" Then
			Cepon.Text = ""
			Return
		End If
		
		' Quotes are doubled to keep the code a valid SQL literal. A keyset cursor makes
		' RecordCount usable.
		Rslt0.Open("Select Cepon From Company Where Ccode='" & Replace(Trim(Ccode.Text), "'", "''") & "'", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
		If Rslt0.RecordCount > 0 Then
			Cepon.Text = Rslt0.Fields(0).Value
		Else 
			' An unknown code clears both fields, so no stale company name stays shown.
			Ccode.Text = ""
			Cepon.Text = ""
		End If
        Rslt0.Close()
	End Sub

	Private Sub FixDxApozAd_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
		CompSel = True
		Rslt0 = Nothing
	End Sub

	Private Sub Find0_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Find0.Click
		Ccode.Focus()
		' Focus is set first because the F3 branch only opens the search when the active control's
		' name starts with "Ccode".
		FixDxApozAd_KeyDown(Me, New System.Windows.Forms.KeyEventArgs(System.Windows.Forms.Keys.F3))
	End Sub

	Private Sub FixDxApozAd_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
		Dim SelNew As Boolean
		If Me.WindowState = System.Windows.Forms.FormWindowState.Minimized Then Return
		' On returning from the company search, the code it selected
		' is copied in.
		If KeyPr = System.Windows.Forms.Keys.F3 Then
			SelNew = Strings.Left(Me.ActiveControl.Name, 5) = "Ccode"
			If SelNew Then
				If Trim(Gcode(0)) <> "" Then Ccode.Text = Trim(Gcode(0))
				Ccode.Focus()
			End If
		End If
	End Sub

	Private Sub Exodos()
        Me.Close()
    End Sub

	Private Sub ForAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
		' Every control gets this handler in Load, but Find controls and buttons keep their own
		' click behaviour.
		If Strings.Left(sender.Name, 4) = "Find" Then Exit Sub
        If TypeOf sender Is System.Windows.Forms.Button Then Exit Sub
        Me.Activate()
	End Sub


	Private Sub Frm_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Click
		Me.Activate()
	End Sub


    Private Sub FixDxApozAd_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Load
        Dim ctrlList As New List(Of Control)()
        Dim ctrl As Control
        ' GetNextControl walks the tab order, which collects nested controls too.
        ctrl = GetNextControl(Me, True)
        ctrlList.Add(ctrl)

        Do Until ctrl Is Nothing
            ctrl = GetNextControl(ctrl, True)
            If Not ctrl Is Nothing Then ctrlList.Add(ctrl)
        Loop

        For Each myControl As Control In ctrlList
            AddHandler myControl.Click, AddressOf ForAll_Click
        Next
        Me.Top = VB6.TwipsToPixelsY(150)
        Me.Left = VB6.TwipsToPixelsX(160)
        KeyPr = 0
		CompSel = False
		Call FixColors(Me)
		Call CountCtrls(Me, FldCnt)

		' A preset Scomp is loaded as if the user had typed it and left the field, which also
		' fills Cepon.
		If Scomp <> "" Then
			Ccode.Text = Scomp
			Ccode_Leave(Ccode, New System.EventArgs())
		End If
	End Sub

	Private Sub FixDxApozAd_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		' The modifier bits sit above the key code. For example, Ctrl+F3 gives Shift = 2, so no
		' action is taken when any modifier is held.
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		If Shift = 0 Then
			Select Case KeyCode

				Case System.Windows.Forms.Keys.Return
					eventArgs.Handled = True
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
					If Strings.Left(Me.ActiveControl.Name, 5) = "Ccode" Then
						LbCompSrch.MdiParent = Main
						LbCompSrch.Show()
					End If

				Case System.Windows.Forms.Keys.F10

					eventArgs.Handled = True
					Call CalcData()
					KeyCode = 0

			End Select
		End If

		' Handled navigation keys and F10 store 0. F3 and Escape keep their code, which lets
		' Activated know a search was opened.
		KeyPr = KeyCode

	End Sub

	Private Sub Tools_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button1.Click, Button2.Click
		Dim tBut As ToolStripItem = CType(eventSender, ToolStripItem)
		' The button's position in its strip picks the action: 0 recalculates and 1 closes.
		Dim Index As Short = tBut.Owner.Items.IndexOf(tBut)
		Select Case Index
			Case 0
				PopSelected = tBut.Owner.Items.IndexOf(tBut) + 1
				Call CalcData()

			Case 1
				Call Exodos()
		End Select
	End Sub


	Private Sub CalcData()
		Dim Kin As Kinrec
		Dim Tmp As New Recordset
		Dim AtypeNo As Byte
		Dim Yposl() As Long, ApoMik As Boolean
		Dim PakNo As Byte
		ReDim Yposl(1)

		If Trim(Ccode.Text) = "" Then Exit Sub

		If MsgBox("Η εργασία αυτή θα αλλάξει τις εισφορές της αποζημίωσης αδείας, που καταχωρήθηκε σαν λοιπές αποδοχές τον 12/2020 στο Δ.Χ. με τις εισφορές που ισχύουν από 1/2021." & vbCrLf & "Η εργασία αυτή ΠΡΕΠΕΙ να τρέξει μία φορά μόνο." & vbCrLf & "Βεβαιωθείται οτι κανείς χρήστης δεν εργάζεται στο πρόγραμμα και οτι έχετε BACKUP των αρχείων σας.", MsgBoxStyle.YesNo + MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ") = MsgBoxResult.No Then Exit Sub

		On Error GoTo L0
		KeyPr = 0

		' This finds the distinct employees of the company that have a type-11 entry in the fixed
		' source period.
		Sql = "Select Distinct Ecode From KinsApd Where Aetos=2020 And Amonth=12 And AapodType=2 And AapdType=11 And Ccode='" & Replace(Trim(Ccode.Text), "'", "''") & "'"
		Rslt0.Open(Sql, MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
		If Rslt0.RecordCount > 0 Then
			Rslt0.MoveFirst()
			Do Until Rslt0.EOF

				Kin.Ccode = Trim(Ccode.Text)
				Kin.Ecode = Rslt0.Fields(0).Value
				Kin.Ketos = 2020
				Kin.Kmonth = 12
				Kin.Kapod = 2
				Call LoadKinKin(Kin, False, True, True, False, False, False, False, False)
				ApoMik = False
				Yposl(0) = 0
				Yposl(1) = 0

				' HasAlopios is reset for each employee. Once it is set, it stays true for that
				' employee's later slots.
				Dim HasAlopios As Boolean = False
				Dim Apak As String = ""
				For AtypeNo = 0 To 59
					If Kin.Atype(AtypeNo) <> 11 Then Continue For
					Apak = Trim(Kin.Apaket(AtypeNo))
					' And binds tighter than Or, so this reads as (IeisfTekm=1 And Ifull=0) Or
					' (IeisfTekm=0 And (Ifull=0 Or Iplhres=0)). When it is true, the slot's code
					' is replaced by its FullPak mapping from IkaPak.
					If Kin.IeisfTekm = 1 And Kin.Ifull = 0 Or Kin.IeisfTekm = 0 And (Kin.Ifull = 0 Or Kin.Iplhres = 0) Then
						HasAlopios = True
						Tmp.Open("Select FullPak From IkaPak Where DecPak='" & Replace(Trim(Kin.Apaket(AtypeNo)), "'", "''") & "'", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
						If Tmp.RecordCount > 0 Then
							Apak = Trim(Tmp.Fields(0).Value)
						Else 
							Apak = ""
						End If
                        Tmp.Close()
					End If
					' Only the first package slot with a matching code is used, because Exit For
					' follows whether or not its rates applied.
					For PakNo = 0 To 11
						If Trim(Kin.Kpaket(PakNo)) <> Apak Then Continue For
						Rslt1.Open("Select Iposost1,Iposost2 From TamIst Where Icode='" & Replace(Kin.KtamCod(PakNo), "'", "''") & "' And Ietos=2021 And Imonth=1", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
						If Rslt1.RecordCount > 0 Then
							If Rslt1.Fields(0).Value + Rslt1.Fields(1).Value <> 0 Then
								ApoMik = True
								Yposl(0) = Kin.AergazAx(AtypeNo)
								Yposl(1) = Kin.AergodAx(AtypeNo)
								' Example: Aapod 10000 with rate 1000 and HasAlopios gives 10000 ×
								' (1000+4200) / 1000000 = 52.
								Kin.AergazAx(AtypeNo) = RoundNum(Kin.Aapod(AtypeNo) * ((Rslt1.Fields(0).Value + IIf(HasAlopios, 4200, 0)) / 1000000), 0)
								Kin.AergodAx(AtypeNo) = RoundNum(Kin.Aapod(AtypeNo) * ((Rslt1.Fields(1).Value + IIf(HasAlopios, 4800, 0)) / 1000000), 0)

								' The package total is shifted by the change in the slot amount.
								' If the old amount is 40 and the new one is 52, the total rises
								' by 12.
								Kin.KergazAx(PakNo, 0) += -Yposl(0) + Kin.AergazAx(AtypeNo)
								Kin.KergodAx(PakNo, 0) += -Yposl(1) + Kin.AergodAx(AtypeNo)
							End If
						End If
						Rslt1.Close()
						Exit For
					Next
				Next
				' Records are locked and written back only when at least one slot was
				' recalculated.
				If ApoMik Then
					Kin.Klockrec = 1
					Kin.KlockApd = 1
					Call UpdateKins(Kin)
					Call UpdateKinsApd(Kin)
				End If

				Rslt0.MoveNext()
				' ErrMess(27) is shown once, after the last employee.
				If Rslt0.EOF Then
					Call ErrMess(27, "", "", 0)
					Exit Do
				End If
			Loop
		Else 
			' ErrMess(18) is shown when no employee matched.
			Call ErrMess(18, "", "", 0)
		End If
		Rslt0.Close()
		On Error GoTo 0
		Exit Sub

L0:
		' Every error except 364 is shown. Resume Next then continues with the following
		' statement, so the run carries on past failures.
		If Err.Number <> 364 Then
			MsgBox(Err.Number & " " & Err.Description, MsgBoxStyle.Critical + MsgBoxStyle.OKOnly, "ΠΡΟΣΟΧΗ !!!")
		End If
		Resume Next
	End Sub
End Class
