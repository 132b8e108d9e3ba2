' Edits one row of the ErgDates table in the mode held in Ergasia(14): 1 insert, 2 update, 3
' delete, 4 copy. Load reads the row named by the packed key in Gcode(14): company in characters
' 1–10, employee in 11–20, and Dpros as yyyyMMdd in 21–28. It shows each stored date as text that
' its Leave handler then passes through FixDate. The Leave handlers and SaveBut_Click share Opros,
' Oapol and Oproyp, the last accepted dates in yyyyMMdd form, so a change message fires once per
' new value. SaveBut_Click validates the boxes, then writes or deletes the row, and closes the
' form unless a database error was trapped.
Option Strict Off
Option Explicit On
Imports ADODB
Partial Public Class ErgDatesDt
	''' <summary>
	''' Reused for every query in Load and SaveBut_Click; each use opens it and closes it again
	''' before the next.
	''' </summary>
	Dim AdoRslt As Recordset = New Recordset
	''' <summary>
	''' Key code from the last KeyDown. It is 0 at load and after a handled Return, Down, Up or F10,
	''' and Activated moves focus to Dapol only while it is 0.
	''' </summary>
	Dim KeyPr As Short
	Dim FldCnt As Short
	''' <summary>
	''' Opros, Oapol and Oproyp hold yyyyMMdd strings that the Leave handlers compare with the box
	''' text to detect a changed date.
	''' </summary>
	Dim Oapol As String
	''' <summary>
	''' Trimmed Dapol as loaded. Case 2 of SaveBut_Click writes it back when the new leaving date
	''' duplicates another row.
	''' </summary>
	Dim Lapol As String
	Dim Opros As String
	Dim Oproyp As String
	''' <summary>
	''' False while the ApolTyp list is dropped down, so Up and Down stay with the list instead of
	''' moving between fields. Return or leaving the list sets it back.
	''' </summary>
	Dim KeysEnabled As Boolean
	
	''' <summary>
	''' ApolAit may be non-zero only when ApolTyp is 2, and then 0 is replaced by 3. Any other
	''' ApolTyp pins ApolAit to 0.
	''' </summary>
	Private Sub ApolAit_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ApolAit.SelectedIndexChanged
		If ApolTyp.SelectedIndex <> 2 Then ApolAit.SelectedIndex = 0
		If ApolTyp.SelectedIndex = 2 And ApolAit.SelectedIndex = 0 Then ApolAit.SelectedIndex = 3
	End Sub
	
	Private Sub Apoltyp_DropDown(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ApolTyp.DropDown
		KeysEnabled = False
	End Sub
	
	Private Sub Apoltyp_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ApolTyp.Leave
		KeysEnabled = True
	End Sub
	
	Private Sub Apoltyp_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ApolTyp.SelectedIndexChanged
		' No leaving date means no type, so ApolTyp falls back to 0 whenever Dapol is blank.
		If Trim(Dapol.Text) = "" Then ApolTyp.SelectedIndex = 0
		If ApolTyp.SelectedIndex = 2 Then
			If ApolAit.SelectedIndex = 0 Then ApolAit.SelectedIndex = 3
		Else 
			ApolAit.SelectedIndex = 0
		End If
		' EpidDat belongs only to type 6, which SaveBut_Click requires it for; choosing any other
		' type clears it.
		If ApolTyp.SelectedIndex <> 6 Then EpidDat.Text = ""
	End Sub
	
	Private Sub Cal_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Cal0.Click, Cal1.Click, Cal2.Click, Cal3.Click, Cal4.Click, Cal5.Click
		' Six buttons share this handler, and the control-array index picks the box that receives
		' Wdate after the calendar dialog returns: 0 Dpros, 1 Dapol, 2 Dproyp, 3 Dsymv, 4
		' KatabApoz, 5 EpidDat. No Leave handler runs here, so SaveBut_Click re-runs it when the
		' text is not a date.
		Dim Index As Short = Cal.GetIndex(eventSender)
		Lbcalendar.ShowDialog()
		Select Case Index
			Case 0
				Dpros.Text = Wdate
			Case 1
				Dapol.Text = Wdate
			Case 2
				Dproyp.Text = Wdate
			Case 3
				Dsymv.Text = Wdate
			Case 4
				KatabApoz.Text = Wdate
			Case 5
				EpidDat.Text = Wdate
		End Select
	End Sub
	
	Private Sub ErgDatesDt_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
		If KeyPr = 0 Then Dapol.Focus()
	End Sub
	
    Private Sub ForAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim Ctl As Control
        Ctl = CType(sender, Control)
        ' Clicking any control except buttons, and controls whose name starts with Find,
        ' re-activates the form. Name is read late-bound on the sender.
        If Strings.Left(sender.Name, 4) <> "Find" And Not TypeOf sender Is Button Then Me.Activate()
    End Sub
	
    Private Sub Frm_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Click
        Me.Activate()
    End Sub

    Private Sub ErgDatesDt_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        On Error GoTo ERR0
        Dim AllList As List(Of Control) = New List(Of Control)
        Dim ctrl As Control

        ' GetNextControl walks the controls in tab order, nested ones included, so the loop below
        ' gives each control found the shared click handler.
        ctrl = Me.GetNextControl(Me, True)
        AllList.Add(ctrl)
        Do While Not (ctrl Is Nothing)
            ctrl = Me.GetNextControl(ctrl, True)
            If Not ctrl Is Nothing Then
                AllList.Add(ctrl)
            End If
        Loop

        For Each ctrl In AllList
            AddHandler ctrl.Click, AddressOf ForAll_Click
        Next

        KeyPr = 0
        Opros = ""
        Oapol = ""
        Oproyp = ""
        KeysEnabled = True
        ' FldCnt goes to CountCtrls here, and later to Lbmodule.KeyDown and KeyUp for Return and
        ' arrow navigation.
        Call CountCtrls(Me, FldCnt)
        ' Centres the form inside the area given by MainClWid and MainClHei.
        Me.Left = (MainClWid - Me.Width) / 2
        Me.Top = (MainClHei - Me.Height) / 2
        Call FixColors(CType(Me, Form))
        Select Case Ergasia(14)
            Case 1
                SaveBut.Text = "Εισαγωγή"
            Case 2
                SaveBut.Text = "Μεταβολή"
            Case 3
                SaveBut.Text = "Διαγραφή"
            Case 4
                SaveBut.Text = "Αντιγραφή"
        End Select
        Me.Text = SaveBut.Text & " Ημερομηνιών"
        If Ergasia(14) <> 1 Then
            ' The three key parts are cut from Gcode(14), and the stored dates are yyyyMMdd
            ' strings.
            AdoRslt.Open("Select * From ErgDates Where Ccode='" & Trim(Mid(Gcode(14), 1, 10)) & "' And Ecode='" & Trim(Mid(Gcode(14), 11, 10)) & "' And Dpros='" & Mid(Gcode(14), 21, 8) & "'", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
            If AdoRslt.RecordCount > 0 Then
                ' The O values start equal to the stored dates, so the Leave calls below raise no
                ' change message for an unchanged row.
                Opros = Trim(AdoRslt.Fields(2).Value)
                Oapol = Trim(AdoRslt.Fields(3).Value)
                Lapol = Oapol
                Oproyp = Trim(AdoRslt.Fields(4).Value)
                ' Example: a stored 20230415 becomes 15042023 (day, month, year). Dpros_Leave then
                ' normalizes it through FixDate, or clears it if FixDate rejects it.
                Dpros.Text = Mid(AdoRslt.Fields(2).Value, 7, 2) & Mid(AdoRslt.Fields(2).Value, 5, 2) & Mid(AdoRslt.Fields(2).Value, 1, 4)
                Call Dpros_Leave(Dpros, New System.EventArgs())
                Dapol.Text = Mid(AdoRslt.Fields(3).Value, 7, 2) & Mid(AdoRslt.Fields(3).Value, 5, 2) & Mid(AdoRslt.Fields(3).Value, 1, 4)
                Call Dapol_Leave(Dapol, New System.EventArgs())
                Dproyp.Text = Mid(AdoRslt.Fields(4).Value, 7, 2) & Mid(AdoRslt.Fields(4).Value, 5, 2) & Mid(AdoRslt.Fields(4).Value, 1, 4)
                Call Dproyp_Leave(Dproyp, New System.EventArgs())
                Dsymv.Text = Mid(AdoRslt.Fields(5).Value, 7, 2) & Mid(AdoRslt.Fields(5).Value, 5, 2) & Mid(AdoRslt.Fields(5).Value, 1, 4)
                Call Dsymv_Leave(Dsymv, New System.EventArgs())
                KatabApoz.Text = Mid(AdoRslt.Fields(8).Value, 7, 2) & Mid(AdoRslt.Fields(8).Value, 5, 2) & Mid(AdoRslt.Fields(8).Value, 1, 4)
                Call KatabApoz_Leave(KatabApoz, New System.EventArgs())
                ' Order matters. ApolTyp is set after Dapol, because a blank Dapol forces it to 0.
                ' ApolAit is set after ApolTyp, because its handler adjusts it from ApolTyp.
                ' EpidDat comes last, because a type other than 6 clears it.
                ApolTyp.SelectedIndex = AdoRslt.Fields(6).Value
                Sxol.Text = Trim(AdoRslt.Fields(7).Value)
                OmadApol.CheckState = AdoRslt.Fields(9).Value
                ApolAit.SelectedIndex = AdoRslt.Fields(10).Value
                EpidDat.Text = Mid(AdoRslt.Fields(11).Value, 7, 2) & Mid(AdoRslt.Fields(11).Value, 5, 2) & Mid(AdoRslt.Fields(11).Value, 1, 4)
                Call EpidDat_Leave(EpidDat, New System.EventArgs())
            Else
                Call ErrMess(8, "", "", 0)
                ' BeginInvoke defers Close until Load has returned.
                Me.BeginInvoke(New System.Windows.Forms.MethodInvoker(AddressOf Me.Close))
            End If
            AdoRslt.Close()
        Else
            Dpros.Text = Format(Now(), "dd/MM/yyyy")
            Dapol.Text = ""
            Dproyp.Text = ""
            Dsymv.Text = ""
            KatabApoz.Text = ""
            ApolTyp.SelectedIndex = 0
            Sxol.Text = ""
            OmadApol.CheckState = CheckState.Unchecked
            ApolAit.SelectedIndex = 0
        End If
        ' Dpros is part of the row key, so it and its calendar button are editable only for insert
        ' and copy. Update and delete act on the key in Gcode(14).
        Dpros.Enabled = Ergasia(14) = 1 Or Ergasia(14) = 4
        Cal(0).Enabled = Dpros.Enabled
        On Error GoTo 0
        Exit Sub
ERR0:
        ' Resume Next continues at the statement after the failing one, so one bad field does not
        ' stop the rest of the load.
        MsgBox(Err.Number & " " & Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ !!!")
        Resume Next
    End Sub
	
	Private Sub ExitBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ExitBut.Click
		Me.Close()
	End Sub
	
	Private Sub ErgDatesDt_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
		Dim ES As Boolean
		Dim KeyCode As Short = eventArgs.KeyCode
		Select Case KeyCode
			' Return always moves forward and also re-enables arrow navigation after the ApolTyp
			' list. Up and Down move only while KeysEnabled is True.
			Case System.Windows.Forms.Keys.Return
				eventArgs.Handled = True
				Call Lbmodule.KeyDown(Me, FldCnt, Me.ActiveControl.TabIndex, True)
				KeyCode = 0
				KeysEnabled = True
				eventArgs.Handled = True
			Case System.Windows.Forms.Keys.Down
				If KeysEnabled = True Then
					eventArgs.Handled = True
					Call Lbmodule.KeyDown(Me, FldCnt, Me.ActiveControl.TabIndex, True)
					KeyCode = 0
				End If
			Case System.Windows.Forms.Keys.Up
				If KeysEnabled = True Then
					eventArgs.Handled = True
					Call Lbmodule.KeyUp(Me, FldCnt, Me.ActiveControl.TabIndex, True)
					KeyCode = 0
				End If
			Case System.Windows.Forms.Keys.Escape
				eventArgs.Handled = True
				Call ExitBut_Click(ExitBut, New System.EventArgs())
			Case System.Windows.Forms.Keys.F10
				eventArgs.Handled = True
				Call SaveBut_Click(SaveBut, New System.EventArgs())
				KeyCode = 0
		End Select
		' Handled navigation keys and F10 leave 0 here, while Escape and unhandled keys keep their
		' code.
		KeyPr = KeyCode
	End Sub
	
	Private Sub Dpros_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Dpros.Enter
		' Entering a date box selects its whole text so typing replaces it; the other date boxes
		' do the same.
		Dpros.SelectionStart = 0
		Dpros.SelectionLength = Dpros.MaxLength
	End Sub
	
    Private Sub Dpros_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Dpros.Leave
        Dim C As String
        C = Trim(Dpros.Text)
        ' A non-blank entry that FixDate rejects is cleared. The positional reads below assume
        ' dd/MM/yyyy, so 15/04/2023 gives 2023, 04 and 15, joined as 20230415.
        If C <> "" And Not FixDate(C) Then C = ""
        Dpros.Text = C
        ' A changed date shows message 103 only while the ErgDt.EypalOrom index is 0 to 2. Opros
        ' then takes the new value so the message is not repeated; otherwise Opros keeps its old
        ' value.
        If Opros <> Mid(Dpros.Text, 7, 4) & Mid(Dpros.Text, 4, 2) & Mid(Dpros.Text, 1, 2) And ErgDt.EypalOrom.SelectedIndex <= 2 Then
            Call ErrMess(103, "", "", 0)
            Opros = Mid(Dpros.Text, 7, 4) & Mid(Dpros.Text, 4, 2) & Mid(Dpros.Text, 1, 2)
        End If
    End Sub
	
	Private Sub Dapol_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Dapol.Enter
		Dapol.SelectionStart = 0
		Dapol.SelectionLength = Dapol.MaxLength
	End Sub
	
    Private Sub Dapol_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Dapol.Leave
        Dim C As String
        C = Trim(Dapol.Text)
        If C <> "" And Not FixDate(C) Then C = ""
        ' A blank or rejected leaving date resets ApolTyp to 0.
        If C = "" Then ApolTyp.SelectedIndex = 0
        Dapol.Text = C
        If Oapol <> Mid(Dapol.Text, 7, 4) & Mid(Dapol.Text, 4, 2) & Mid(Dapol.Text, 1, 2) And ErgDt.EypalOrom.SelectedIndex <= 2 Then
            ' Clearing the date still updates Oapol, but without message 104.
            If Dapol.Text <> "" Then Call ErrMess(104, "", "", 0)
            Oapol = Mid(Dapol.Text, 7, 4) & Mid(Dapol.Text, 4, 2) & Mid(Dapol.Text, 1, 2)
        End If
        ' With ErgDt.Eorism at index 1, an empty Dsymv takes the leaving date.
        If ErgDt.Eorism.SelectedIndex = 1 And Trim(Dsymv.Text) = "" Then Dsymv.Text = C
    End Sub
	
	Private Sub EpidDat_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles EpidDat.Enter
		EpidDat.SelectionStart = 0
		EpidDat.SelectionLength = EpidDat.MaxLength
	End Sub
	
    Private Sub EpidDat_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles EpidDat.Leave
        Dim C As String
        C = Trim(EpidDat.Text)
        If C <> "" And Not FixDate(C) Then C = ""
        EpidDat.Text = C
    End Sub

    Private Sub Dproyp_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Dproyp.Enter
        Dproyp.SelectionStart = 0
        Dproyp.SelectionLength = Dproyp.MaxLength
    End Sub

    Private Sub Dproyp_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Dproyp.Leave
        Dim C As String
        C = Trim(Dproyp.Text)
        If C <> "" And Not FixDate(C) Then C = ""
        Dproyp.Text = C
        ' Same change check as Dpros, but with message 104, shown even when the box was cleared.
        If Oproyp <> Mid(Dproyp.Text, 7, 4) & Mid(Dproyp.Text, 4, 2) & Mid(Dproyp.Text, 1, 2) And ErgDt.EypalOrom.SelectedIndex <= 2 Then
            Call ErrMess(104, "", "", 0)
            Oproyp = Mid(Dproyp.Text, 7, 4) & Mid(Dproyp.Text, 4, 2) & Mid(Dproyp.Text, 1, 2)
        End If
    End Sub

	
	Private Sub Dsymv_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Dsymv.Enter
		Dsymv.SelectionStart = 0
		Dsymv.SelectionLength = Dsymv.MaxLength
	End Sub
	
    Private Sub Dsymv_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Dsymv.Leave
        Dim C As String
        C = Trim(Dsymv.Text)
        If C <> "" And Not FixDate(C) Then C = ""
        Dsymv.Text = C
    End Sub

	
	Private Sub KatabApoz_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles KatabApoz.Enter
		KatabApoz.SelectionStart = 0
		KatabApoz.SelectionLength = KatabApoz.MaxLength
	End Sub
	
    Private Sub KatabApoz_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles KatabApoz.Leave
        Dim C As String
        C = Trim(KatabApoz.Text)
        If C <> "" And Not FixDate(C) Then C = ""
        KatabApoz.Text = C
    End Sub

	Private Sub OmadApol_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles OmadApol.CheckStateChanged
		If OmadApol.CheckState = System.Windows.Forms.CheckState.Unchecked Then
			OmadApol.Text = "Δεν αφορά ομαδικές απολύσεις"
		Else
			OmadApol.Text = "Aφορά ομαδικές απολύσεις"
		End If
	End Sub
	
    Private Sub SaveBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SaveBut.Click
        Dim SBol As Boolean
        ' Delete skips every check. Checks that end in Exit Sub block the save, while messages 96,
        ' 88, 121 and 98 only warn and the save goes on.
        If Ergasia(14) <> 3 Then
            If Trim(Dpros.Text) = "" Then
                Call ErrMess(11, "", "", 0)
                Exit Sub
            End If
            If ApolTyp.SelectedIndex = 6 And EpidDat.Text = "" Then
                Call ErrMess(11, "", "", 0)
                Exit Sub
            End If
            If CDate(Dpros.Text) > Sdate Then
				Call ErrMess(96, "", "", 0)
			End If
            If Trim(Dapol.Text) <> "" Then
                If Not IsDate(Dapol.Text) Then
                    ' Invalid text is run through Dapol_Leave, which clears it when FixDate
                    ' rejects it.
                    Call Dapol_Leave(Dapol, New System.EventArgs())
                End If
                ' The leaving date must not precede Dpros, and a leaving date needs a type other
                ' than 0.
                If CDate(Dpros.Text) > CDate(Dapol.Text) Or ApolTyp.SelectedIndex = 0 Then
                    Call ErrMess(11, "", "", 0)
                    Exit Sub
                End If
                If CDate(Dapol.Text) < Sdate Then
                    Call ErrMess(88, "", "", 0)
                End If
                If ErgDt.EypalOrom.SelectedIndex <= 2 Then
                    Call ErrMess(121, "", "", 0)
                End If
            End If
            If Trim(Dproyp.Text) <> "" Then
                If Not IsDate(Dproyp.Text) Then
                    Call Dproyp_Leave(Dproyp, New System.EventArgs())
                End If
                ' A Dproyp date is accepted only alongside a leaving date and must not fall after
                ' it.
                If Trim(Dapol.Text) = "" Then
                    Call ErrMess(11, "", "", 0)
                    Exit Sub
                End If
                If CDate(Dproyp.Text) > CDate(Dapol.Text) Then
                    Call ErrMess(97, "", "", 0)
                    Exit Sub
                End If
                ' Subtracting the OADate values gives days, and comparing FromOADate of both sides
                ' is the same as comparing that day count with 130. Example: Dproyp 01/01/2023 and
                ' Dapol 15/06/2023 are 165 days apart, so message 98 shows.
                If System.DateTime.FromOADate(CDate(Dapol.Text).ToOADate - CDate(Dproyp.Text).ToOADate) > System.DateTime.FromOADate(130) Then
                    Call ErrMess(98, "", "", 0)
                End If
            End If
            If Trim(Dsymv.Text) <> "" Then
                If Not IsDate(Dsymv.Text) Then Call Dsymv_Leave(Dsymv, New System.EventArgs())
                ' A contract date is accepted only alongside a leaving date.
                If Trim(Dapol.Text) = "" Then
                    Call ErrMess(11, "", "", 0)
                    Exit Sub
                End If
            End If
            If Trim(KatabApoz.Text) <> "" Then
                If Not IsDate(KatabApoz.Text) Then Call KatabApoz_Leave(KatabApoz, New System.EventArgs())
            End If
            If Trim(EpidDat.Text) <> "" Then
                If Not IsDate(EpidDat.Text) Then Call EpidDat_Leave(EpidDat, New System.EventArgs())
            End If
        End If
        ' Insert shows message 59 before anything is written.
        If Ergasia(14) = 1 Then Call ErrMess(59, "", "", 0)
        SBol = False
        ' From here a failing statement jumps to ERR0, which resumes at the next statement, so the
        ' statements after it, such as AdoRslt.Close, still run.
        On Error GoTo ERR0
        ' For insert and update, a leaving date inside the ErgDt.EstProg to EendProg range, ends
        ' included, shows message 63 as a warning only. The check needs ErgDt.Eepid, both range
        ' boxes and Dapol filled.
        If Ergasia(14) <= 2 And Trim(ErgDt.Eepid.Text) <> "" And Trim(Dapol.Text) <> "" And Trim(ErgDt.EstProg.Text) <> "" And Trim(ErgDt.EendProg.Text) <> "" Then
            If CDate(Dapol.Text) >= CDate(ErgDt.EstProg.Text) And CDate(Dapol.Text) <= CDate(ErgDt.EendProg.Text) Then
                Call ErrMess(63, "", "", 0)
            End If
        End If
        Select Case Ergasia(14)
            Case 1, 4
                ' Insert and copy take the company and employee from Gcode(11), not Gcode(14). A
                ' count of 1 or more for the same leaving date blocks the insert with message 46.
                AdoRslt.Open("Select Count(*) From ErgDates Where Ccode='" & Trim(Mid(Gcode(11), 1, 10)) & "' And Ecode='" & Trim(Mid(Gcode(11), 11, 10)) & "' And Ltrim(Dapol)='" & Mid(Dapol.Text, 7, 4) & Mid(Dapol.Text, 4, 2) & Mid(Dapol.Text, 1, 2) & "'", MisCon, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockReadOnly)
                If AdoRslt.Fields(0).Value >= 1 Then
                    Call ErrMess(46, "", "", 0)
                Else
                    ' Each date box is written as yyyyMMdd, and a blank box as an empty string.
                    ' Quotes in Sxol are doubled, and ApolTyp, OmadApol and ApolAit go in
                    ' unquoted.
                    MisCon.Execute("Insert Into ErgDates (Ccode,Ecode,Dpros,Dapol,Dproyp,SymvDat,ApolTyp,Sxol,KatabApoz,OmadApol,ApolAit,EpidDat) " & "Values ('" & Trim(Mid(Gcode(11), 1, 10)) & "','" & Trim(Mid(Gcode(11), 11, 10)) & "','" & Mid(Dpros.Text, 7, 4) & Mid(Dpros.Text, 4, 2) & Mid(Dpros.Text, 1, 2) & "','" & Mid(Dapol.Text, 7, 4) & Mid(Dapol.Text, 4, 2) & Mid(Dapol.Text, 1, 2) & "','" & Mid(Dproyp.Text, 7, 4) & Mid(Dproyp.Text, 4, 2) & Mid(Dproyp.Text, 1, 2) & "','" & Mid(Dsymv.Text, 7, 4) & Mid(Dsymv.Text, 4, 2) & Mid(Dsymv.Text, 1, 2) & "'," & ApolTyp.SelectedIndex & ",'" & Replace(Sxol.Text, "'", "''") & "','" & Mid(KatabApoz.Text, 7, 4) & Mid(KatabApoz.Text, 4, 2) & Mid(KatabApoz.Text, 1, 2) & "'," & OmadApol.CheckState & "," & ApolAit.SelectedIndex & ",'" & Mid(EpidDat.Text, 7, 4) & Mid(EpidDat.Text, 4, 2) & Mid(EpidDat.Text, 1, 2) & "')", , CommandTypeEnum.adCmdText)
                End If
                AdoRslt.Close()
            Case 2
                ' Dpros and the key columns are left unchanged; the row is found by the key in
                ' Gcode(14).
                MisCon.Execute("Update ErgDates Set Dapol='" & Mid(Dapol.Text, 7, 4) & Mid(Dapol.Text, 4, 2) & Mid(Dapol.Text, 1, 2) & "'," & "Dproyp='" & Mid(Dproyp.Text, 7, 4) & Mid(Dproyp.Text, 4, 2) & Mid(Dproyp.Text, 1, 2) & "'," & "SymvDat='" & Mid(Dsymv.Text, 7, 4) & Mid(Dsymv.Text, 4, 2) & Mid(Dsymv.Text, 1, 2) & "'," & "ApolTyp=" & ApolTyp.SelectedIndex & "," & "ApolAit=" & ApolAit.SelectedIndex & "," & "Sxol='" & Replace(Sxol.Text, "'", "''") & "'," & "KatabApoz='" & Mid(KatabApoz.Text, 7, 4) & Mid(KatabApoz.Text, 4, 2) & Mid(KatabApoz.Text, 1, 2) & "'," & "OmadApol=" & OmadApol.CheckState & "," & "EpidDat='" & Mid(EpidDat.Text, 7, 4) & Mid(EpidDat.Text, 4, 2) & Mid(EpidDat.Text, 1, 2) & "'" & " Where Ccode='" & Mid(Gcode(14), 1, 10) & "' And Ecode='" & Trim(Mid(Gcode(14), 11, 10)) & "' And Dpros='" & Trim(Mid(Gcode(14), 21, 8)) & "'", , CommandTypeEnum.adCmdText)
                ' The update is written first and checked afterwards. More than one row with this
                ' leaving date for the employee shows message 46 and writes the leaving date
                ' loaded with the form back into the edited row's Dapol.
                AdoRslt.Open("Select Count(*) From ErgDates Where Ccode='" & Trim(Mid(Gcode(11), 1, 10)) & "' And Ecode='" & Trim(Mid(Gcode(11), 11, 10)) & "' And Ltrim(Dapol)='" & Trim(Mid(Dapol.Text, 7, 4) & Mid(Dapol.Text, 4, 2) & Mid(Dapol.Text, 1, 2)) & "'", MisCon, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockReadOnly)
                If AdoRslt.Fields(0).Value > 1 Then
                    Call ErrMess(46, "", "", 0)
                    MisCon.Execute("Update ErgDates Set Dapol='" & Lapol & "' Where Ccode='" & Mid(Gcode(14), 1, 10) & "' And Ecode='" & Trim(Mid(Gcode(14), 11, 10)) & "' And Dpros='" & Trim(Mid(Gcode(14), 21, 8)) & "'", , CommandTypeEnum.adCmdText)
                End If
                AdoRslt.Close()
            Case 3
                ' Delete removes the row matched by the same three key parts that Load read.
                MisCon.Execute("Delete From ErgDates Where Ccode='" & Trim(Mid(Gcode(14), 1, 10)) & "' And Ecode='" & Trim(Mid(Gcode(14), 11, 10)) & "' And Dpros='" & Mid(Gcode(14), 21, 8) & "'", , CommandTypeEnum.adCmdText)
        End Select
        On Error GoTo 0
        ' The form closes only when no error was trapped during the write.
        If Not SBol Then Me.Close()
        Exit Sub
ERR0:
        ' Only this error code shows message 7; any other error is shown raw. Either way SBol
        ' keeps the form open.
        If Err.Number = -2147217900 Then
            Call ErrMess(7, "", "", 0)
        Else
            MsgBox(Err.Number & " " & Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ !!!")
        End If
        SBol = True
        Resume Next
    End Sub
End Class
