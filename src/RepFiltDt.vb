' Edits one row of the RepFilt table: a filter code, a description, a file index and a filter
' text, in the mode held in Lbprog.Ergasia(21), where 1 and 4 insert a row, 2 updates it and 3
' deletes it. For modes other than 1, Load reads the row keyed by Lbprog.Gcode(21), and in delete
' mode it also checks whether Rep or RepDet still refer to that filter. Choosing a file loads a
' field list into FldEpil, and F3 in the filter box opens Lbscroll over that list. The field
' picked there is inserted at the caret when this form is activated again. Saving first passes the
' text through Lbreport.CheckFilt.
Option Strict Off
Option Explicit On
Imports ADODB
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Public Class RepFiltDt
	Inherits System.Windows.Forms.Form
	''' <summary>
	''' One recordset is reused for every query in Load, so each Open is closed before the next
	''' Open.
	''' </summary>
	Dim AdoRslt As Recordset = New Recordset
	'Αριθμός τελευταίου πλήκτρου
	Dim KeyPr As Short
	'Αν ειναι ενεργά τα πλήκτρα πλοήγης
	Dim KeysEnable As Boolean
	'Αριθμός ελέγχων πάνω στη φόρμα
	Dim FldCnt As Short
    'Θέση του παραθύρου στη σειρά των ανοικτών φορμών της εφαρμογής
    Dim Pos As Byte
	'Αν έχει χρησιμοποιηθεί το συγκεκριμένο record
	Dim RecUsed As Boolean
	'Προηγούμενο αρχείο
	Dim Orfile As Short
	'Περιγραφή πεδίου για τον κώδικα επιλογής εγγραφής
	Dim FldEpil, IdxEpil As String

	<System.Diagnostics.DebuggerNonUserCode()> _
	Public Sub New()
		MyBase.New()
		InitializeComponent()
		Me.MdiParent = My.Forms.Main
		My.Forms.Main.Show()
	End Sub

	Private Sub Ftype_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ftype.Enter
		KeysEnable = False
	End Sub

	Private Sub Ftype_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ftype.Leave
		KeysEnable = True
	End Sub

	Private Sub Find_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Find.Click
		' With no file chosen there is no field list to pick from.
		If Ffile.SelectedIndex = -1 Then
			Exit Sub
		End If
		' The F3 branch of KeyDown acts only when Ftype is the active control, so focus is moved
		' there before the key press is simulated.
		Ftype.Focus()
		RepFiltDt_KeyDown(Me, New System.Windows.Forms.KeyEventArgs(System.Windows.Forms.Keys.F3))
	End Sub

	Private Sub RepFiltDt_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
		Dim TmpQuery As String
		Dim FldType, PosAdd As Byte
		If Me.WindowState = System.Windows.Forms.FormWindowState.Minimized Then
			Exit Sub
		End If
		'Αν επιστρεφεται στη φόρμα απο το πλήκτρο F3 για την επιλογή πεδίου
		If KeyPr = System.Windows.Forms.Keys.F3 AndAlso Microsoft.VisualBasic.Left(Me.ActiveControl.Name, 5) = "Ftype" And Lbprog.ScrSel <> 0 Then
			' FldEpil is read as 24-character entries, taking 20 characters from the 4th character
			' of each entry; for ScrSel 2 this is Mid(FldEpil, 28, 20).
			TmpQuery = Mid(FldEpil, ((Lbprog.ScrSel - 1) * 24) + 4, 20)
			Lbreport.FindFld(TmpQuery, FldType, PosAdd)
			' The caret is moved left by the number of leading spaces that Trim removes next. For
			' example, "  ab" with the caret at 3 gives CurrPos 1, which still falls between a and
			' b in "ab".
			Dim CurrPos As Short = Ftype.SelectionStart - (Len(Ftype.Text) - Len(LTrim(Ftype.Text)))
			Ftype.Text = Trim(Ftype.Text)
			If CurrPos < 0 Then CurrPos = 0
			If CurrPos > Len(Ftype.Text) Then CurrPos = Len(Ftype.Text)
			' The name is not inserted when FindFld reports FldType 14 or when the result would
			' exceed MaxLength. Otherwise the caret is placed right after the inserted name.
			If (FldType <> 14) And ((Len(Ftype.Text) + Len(Trim(TmpQuery))) <= Ftype.MaxLength) Then
				Ftype.Text = Microsoft.VisualBasic.Left(Ftype.Text, CurrPos) & Trim(TmpQuery) & Microsoft.VisualBasic.Right(Ftype.Text, Len(Ftype.Text) - CurrPos)
				Ftype.SelectionStart = CurrPos + Len(Trim(TmpQuery))
			End If
			' The pick has been used, so a later activation does not insert it again.
			KeyPr = -1
		End If
		' At the first activation, and after keyboard navigation, focus goes to Fcode, or to Fper
		' when Fcode is locked in update and delete modes.
		If KeyPr = 0 Then
			If Not Fcode.Enabled Then
				Fper.Focus()
			Else
				Fcode.Focus()
			End If
		End If
	End Sub

	Private Sub ForAll_Click(ByVal sender As Object, ByVal e As System.EventArgs)
		' Load attaches this handler to every control. Clicks on buttons and on controls whose
		' names begin with Find are ignored, and any other click calls Activate.
		If Microsoft.VisualBasic.Left(sender.Name, 4) <> "Find" And Not (TypeOf sender Is Button) Then Activate()
	End Sub

    Private Sub Frm_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Click
        Activate()
    End Sub

	Private Sub RepFiltDt_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        On Error GoTo L0

        Dim ControlList As New List(Of Control)
        ' GetNextControl walks the controls in tab order, and the loop ends when it returns
        ' Nothing.
        Dim tempControl As Control = Me.GetNextControl(Me, True)
        ControlList.Add(tempControl)
        Do Until tempControl Is Nothing
            tempControl = Me.GetNextControl(tempControl, True)
            If Not tempControl Is Nothing Then ControlList.Add(tempControl)
        Loop

        Dim MyControl As Control
        For Each MyControl In ControlList
            AddHandler MyControl.Click, AddressOf ForAll_Click
        Next MyControl

        KeyPr = 0
        KeysEnable = True
        RecUsed = False
        Orfile = -1
        'Εύρεση πόσα πεδία έχει η φόρμα
        Lbmodule.CountCtrls(Me, FldCnt)
        'Εύρεση θέσης παραθύρου
        Lbprog.FindNextWind(False, Pos)
        ' A Pos of 255 from FindNextWind centres the form in the main client area. Any other value
        ' uses that slot's stored position, which is kept in twips and converted to pixels.
        If Pos = 255 Then
            Me.Left = (Lbmodule.MainClWid - Me.Width) / 2
            Me.Top = (Lbmodule.MainClHei - Me.Height) / 2
        Else
            Me.Left = VB6.TwipsToPixelsX(Lbprog.WinPos(1, Pos).Left)
            Me.Top = VB6.TwipsToPixelsY(Lbprog.WinPos(1, Pos).Top)
        End If
        'Αποφυγή φωτεινών πεδίων και στο superextended mode
        Lbmodule.FixColors(Me)
        ' The caption and the title follow the same modes that SaveBut_Click uses for its SQL.
        Select Case Lbprog.Ergasia(21)
            Case 1
                SaveBut.Text = "Εισαγωγή"
            Case 2
                SaveBut.Text = "Μεταβολή"
            Case 3
                SaveBut.Text = "Διαγραφή"
            Case 4
                SaveBut.Text = "Αντιγραφή"
        End Select
        Me.Text = SaveBut.Text & " Φίλτρων Επιλογής"
        If Lbprog.Ergasia(21) <> 1 Then
            ' Quotes are doubled so that the code stays a single SQL string literal.
            AdoRslt.Open("Select * From RepFilt Where Fcode='" & Replace(Lbprog.Gcode(21), "'", "''") & "'", Lbmodule.MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
            If AdoRslt.RecordCount > 0 Then
                If Lbprog.Ergasia(21) <> 4 Then
                    ' In copy mode the code is left empty so a new one is typed, while the other
                    ' values come from the source row.
                    Fcode.Text = Trim(AdoRslt.Fields(0).Value)
                End If
                Fper.Text = Trim(AdoRslt.Fields(1).Value)
                ' Ffile_Leave runs after SelectedIndex is set, so FldEpil matches the stored file.
                ' Because it clears Ftype, the stored text, joined from five columns, is filled in
                ' only afterwards.
                Ffile.SelectedIndex = AdoRslt.Fields(2).Value
                Ffile_Leave(Ffile, New System.EventArgs())
                Ftype.Text = AdoRslt.Fields(3).Value & AdoRslt.Fields(4).Value & AdoRslt.Fields(5).Value & AdoRslt.Fields(6).Value & AdoRslt.Fields(7).Value
            Else
                Lbmodule.ErrMess(8, "", "", 0)
                ' Close is queued with BeginInvoke rather than run while Load is still executing.
                Me.BeginInvoke(New System.Windows.Forms.MethodInvoker(AddressOf Me.Close))
            End If
            AdoRslt.Close()
            ' In delete mode the filter counts as used if any Rep row names it in Rfilt. Only if
            ' none does are RepDet rows checked in RfldFilt.
            If Lbprog.Ergasia(21) = 3 Then
                'Εύρεση αν το φίλτρο χρησιμοποιήται σε κάποιους ορισμούς report
                AdoRslt.Open("Select Count(*) From Rep Where Rfilt='" & Replace(Lbprog.Gcode(21), "'", "''") & "'", Lbmodule.MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
                RecUsed = AdoRslt.Fields(0).Value > 0
                AdoRslt.Close()
                If Not RecUsed Then
                    'Εύρεση αν το φίλτρο χρησιμοποιήται στα πεδία των ορισμών report
                    AdoRslt.Open("Select Count(*) From RepDet Where RfldFilt='" & Replace(Lbprog.Gcode(21), "'", "''") & "'", Lbmodule.MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
                    RecUsed = AdoRslt.Fields(0).Value > 0
                    AdoRslt.Close()
                End If
            End If
        End If
        ' The code and the file can be changed only when a new row is being written.
        Fcode.Enabled = Lbprog.Ergasia(21) = 1 Or Lbprog.Ergasia(21) = 4
        Ffile.Enabled = Lbprog.Ergasia(21) = 1 Or Lbprog.Ergasia(21) = 4
        ' RecUsed can become True only in mode 3, so this disables saving for a filter that is
        ' still referenced.
        If RecUsed Then SaveBut.Enabled = Lbprog.Ergasia(21) <> 3
        On Error GoTo 0
        Exit Sub
' Each error in Load is shown, and Resume Next carries on with the following statement.
L0:
        MsgBox(Err.Number & " " & Err.Description, MsgBoxStyle.Critical + MsgBoxStyle.OKOnly, "ΠΡΟΣΟΧΗ !!!")
        Resume Next
	End Sub

	Private Sub ExitBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ExitBut.Click
		Me.Close()
	End Sub

	Private Sub RepFiltDt_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
		Dim KeyAsc As Short = eventArgs.KeyCode
		Select Case KeyAsc
			Case System.Windows.Forms.Keys.Enter 'Enter
				eventArgs.Handled = True
				' Enter inside Ftype does not move to the next field, and KeyPr keeps the Enter
				' code.
				If Microsoft.VisualBasic.Left(Me.ActiveControl.Name, 5) <> "Ftype" Then
					Lbmodule.KeyDown(Me, FldCnt, Me.ActiveControl.TabIndex, True) : KeyAsc = 0
				End If
				'Βελάκια πάνω και κάτω
			Case System.Windows.Forms.Keys.Up
				If KeysEnable Then
					eventArgs.Handled = True
					Lbmodule.KeyUp(Me, FldCnt, Me.ActiveControl.TabIndex, True) : KeyAsc = 0
				End If
			Case System.Windows.Forms.Keys.Down
				If KeysEnable Then
					eventArgs.Handled = True
					Lbmodule.KeyDown(Me, FldCnt, Me.ActiveControl.TabIndex, True) : KeyAsc = 0
				End If
			Case System.Windows.Forms.Keys.Escape
				eventArgs.Handled = True
				ExitBut_Click(ExitBut, New System.EventArgs())
			Case System.Windows.Forms.Keys.F1
				FiltHlp.MdiParent = Main
				FiltHlp.Show()
				'Επιλογή πεδίου
			Case System.Windows.Forms.Keys.F3
				eventArgs.Handled = True
				If Ffile.SelectedIndex = -1 Then Exit Sub
                ' Lbscroll is placed at Ftype's position, in twips, and given FldEpil. Activated
                ' reads the choice back while KeyPr is still F3.
                If Microsoft.VisualBasic.Left(Me.ActiveControl.Name, 5) = "Ftype" Then
                    Lbscroll.MdiParent = Main
                    Lbscroll.Show()
                    Lbscroll.InitScroll(VB6.PixelsToTwipsX(Me.Left) + VB6.PixelsToTwipsX(Ftype.Left), VB6.PixelsToTwipsY(Me.Top) + VB6.PixelsToTwipsY(Ftype.Top), "Επιλογή Πεδίου", FldEpil, False)
                End If
			Case System.Windows.Forms.Keys.F10
				eventArgs.Handled = True
				SaveBut_Click(SaveBut, New System.EventArgs()) : KeyAsc = 0
		End Select
		' Keys handled by navigation or saving were set to 0 above, which makes Activated reset
		' focus.
		KeyPr = KeyAsc
	End Sub

	Private Sub RepFiltDt_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
		' The window slot's position is cleared on close, and 255 means no slot was taken.
		If Pos <> 255 Then
			Lbprog.WinPos(1, Pos).Top = 0
			Lbprog.WinPos(1, Pos).Left = 0
		End If
		Lbprog.CompSel = True
		AdoRslt = Nothing
	End Sub

	Private Sub HlpImg_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles HlpImg.Click
		FiltHlp.MdiParent = Main
		FiltHlp.Show()
	End Sub

	Private Sub SaveBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SaveBut.Click
		' F10 calls this method directly, so the disabled state has to be checked here as well.
		If Not SaveBut.Enabled Then
			Exit Sub
		End If
		' Delete mode skips the required-field check, but the text still goes through CheckFilt.
		If Lbprog.Ergasia(21) <> 3 Then
			'Αν δεν έχει δωθεί η τιμή των απαραίτητων πεδίων
			If Trim(Fcode.Text) = "" Or Trim(Fper.Text) = "" Or Ffile.SelectedIndex = -1 Or Trim(Ftype.Text) = "" Then
				Lbmodule.ErrMess(11, "", "", 0)
				Exit Sub
			End If
		End If
		Dim FiltTxt As String
		Dim Grk As Boolean = False
		FiltTxt = Trim(Ftype.Text)
		If Not Lbreport.CheckFilt(FiltTxt, Lbreport.DtFilt) Then Exit Sub
		On Error GoTo L0
		Select Case Lbprog.Ergasia(21)
			Case 1, 4
				' The text is stored in five 64-character columns starting at characters 1, 65,
				' 129, 193 and 257, so only its first 320 characters are written. Load joins the
				' columns back together.
				Lbmodule.MisCon.Execute("Insert Into RepFilt (Fcode,Fper,Ffile,Ftype1,Ftype2,Ftype3,Ftype4,Ftype5) Values ('" & Replace(Fcode.Text, "'", "''") & "','" & Replace(Fper.Text, "'", "''") & "'," & Ffile.SelectedIndex & _
                                                  ",'" & Replace(Mid(Ftype.Text, 1, 64), "'", "''") & "','" & Replace(Mid(Ftype.Text, 65, 64), "'", "''") & "','" & Replace(Mid(Ftype.Text, 129, 64), "'", "''") & "','" & Replace(Mid(Ftype.Text, 193, 64), "'", "''") & "','" & Replace(Mid(Ftype.Text, 257, 64), "'", "''") & "')", , ADODB.ExecuteOptionEnum.adExecuteNoRecords)
			Case 2
				Lbmodule.MisCon.Execute("Update RepFilt Set Fper='" & Replace(Fper.Text, "'", "''") & "',Ffile=" & Ffile.SelectedIndex & ",Ftype1='" & Replace(Mid(Ftype.Text, 1, 64), "'", "''") & "',Ftype2='" & Replace(Mid(Ftype.Text, 65, 64), "'", "''") & "',Ftype3='" & Replace(Mid(Ftype.Text, 129, 64), "'", "''") & "',Ftype4='" & Replace(Mid(Ftype.Text, 193, 64), "'", "''") & "',Ftype5='" & Replace(Mid(Ftype.Text, 257, 64), "'", "''") & "' Where Fcode='" & Replace(Fcode.Text, "'", "''") & "'", , ADODB.ExecuteOptionEnum.adExecuteNoRecords)
			Case 3
				Lbmodule.MisCon.Execute("Delete From RepFilt Where Fcode='" & Replace(Fcode.Text, "'", "''") & "'", , ADODB.ExecuteOptionEnum.adExecuteNoRecords)
		End Select
		On Error GoTo 0
		If Not Grk Then Me.Close()
		Exit Sub
L0:
		' For this one error code a specific message is shown and Grk keeps the form open. Any
		' other error is shown as it is, and Resume Next lets the form close.
		If Err.Number = -2147217900 Then
			Lbmodule.ErrMess(7, "", "", 0)
			Grk = True
		Else
			MsgBox(Err.Number & " " & ErrorToString(), MsgBoxStyle.Critical + MsgBoxStyle.OKOnly, "ΠΡΟΣΟΧΗ !!!")
		End If
		Resume Next
	End Sub

	Private Sub Ffile_DropDown(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ffile.DropDown
		KeysEnable = False
	End Sub

	Private Sub Ffile_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ffile.Leave
		KeysEnable = True
		' The field list is reloaded and the filter text cleared only when the selected file
		' changes. LoadRep receives the index counted from 1.
		If Orfile <> Ffile.SelectedIndex Then
			Ftype.Text = ""
			Lbreport.LoadRep(Ffile.SelectedIndex + 1, FldEpil, IdxEpil)
		End If
		Orfile = Ffile.SelectedIndex
	End Sub
End Class
