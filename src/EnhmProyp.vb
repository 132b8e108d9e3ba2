' Previews and applies a yearly update of the EgenProyp and EkladProyp totals for one company's
' Ergaz rows flagged Eepox=1. The user enters a company code, which is resolved to its name from
' the Company table, and a year of at least 2008. F3 or the Find button opens a company search
' form, and its pick is read back from Gcode(0) when this form is activated again. PrtProyp and
' UpdateProyp select the same rows and keep only those whose LoadOneDates result starts with the
' chosen year. PrtProyp lays out before and after totals in a report window; UpdateProyp writes
' the after values back. Keypr carries the last key from the KeyDown handler to the Activated
' handler.
Option Strict Off
Option Explicit On

Public Class EnhmProyp
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Shared by Ccode_Leave, which opens and closes it on each lookup, so it is never left open
	''' between calls.
	''' </summary>
	Dim RstRslt As New ADODB.Recordset
	
	''' <summary>
	''' Last unmodified key seen by the KeyDown handler; it is 0 until a key is pressed and after
	''' Return, Up, Down or F10.
	''' </summary>
	Dim Keypr As Short
	Dim FldCnt As Short
	
	''' <summary>
	''' Checks the typed company code against Company; an unknown code clears both boxes so no stale
	''' name stays beside it.
	''' </summary>
	Private Sub Ccode_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ccode.Leave
		
		
		If IsNothing(RstRslt) Then Exit Sub
		
		If Trim(Ccode.Text) = "" Then
			Cepon.Text = ""
		Else
			' Single quotes are doubled so a code such as O'K stays inside the SQL string literal.
			RstRslt.Open("Select Cepon From Company Where Ccode='" & Replace(Trim(Ccode.Text), "'", "''") & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
			If RstRslt.RecordCount > 0 Then
				Cepon.Text = RstRslt.Fields(0).Value
			Else
				Ccode.Text = ""
				Cepon.Text = ""
			End If
			RstRslt.Close()
		End If
		
	End Sub
	
	''' <summary>
	''' Selects the whole year so typing replaces it.
	''' </summary>
	Private Sub Etos_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Etos.Enter
		
		Etos.SelectionStart = 0
		Etos.SelectionLength = Etos.MaxLength
		
	End Sub
	
	Private Sub Etos_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Etos.Leave
		
		FixNumTxt(Etos, 0, False)
		
		' Anything shorter than four digits, including an emptied box, falls back to the year of
		' Sdate.
		If Len(Trim(Etos.Text)) < 4 Then
			Etos.Text = CStr(Year(Sdate))
		End If
		
	End Sub
	
	Private Sub Exodos()
		Close()
	End Sub
	
	''' <summary>
	''' Focus is moved to Ccode first because the F3 branch only opens the search when the active
	''' control's name starts with "Ccode".
	''' </summary>
	Private Sub Find_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Find.Click
		
		Ccode.Focus()
		EnhmProyp_KeyDown(Me, New System.Windows.Forms.KeyEventArgs(System.Windows.Forms.Keys.F3))
		
	End Sub
	
	''' <summary>
	''' Runs again when the search form closes and this form regains focus, which is how a picked
	''' company arrives here.
	''' </summary>
	Private Sub EnhmProyp_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
		
		Dim strFormName As String
		
		If Me.WindowState = System.Windows.Forms.FormWindowState.Minimized Then Exit Sub
		
		If Keypr = System.Windows.Forms.Keys.F3 Then
			strFormName = Strings.Left(Me.ActiveControl.Name, 5)
			
			If strFormName <> "Ccode" Then Exit Sub
			
			' An empty pick leaves the current code unchanged but still moves focus to the year
			' box.
			If Trim(Gcode(0)) <> "" Then
				Ccode.Text = Trim(Gcode(0))
				Ccode_Leave(Ccode, New System.EventArgs())
			End If
			
			Etos.Focus()
		End If
		
		' On first activation, and after Return, Up, Down or F10, focus returns to the company
		' code.
		If Keypr = 0 Then Ccode.Focus()
		
	End Sub
	
	''' <summary>
	''' Attached to every control at load; clicks on anything but Find-named controls and buttons
	''' bring this form to the front.
	''' </summary>
	Private Sub ForAll_Click(ByVal sender As Object, ByVal e As System.EventArgs)
		
		Dim pat As String
        Dim Cntrl As System.Windows.Forms.Control
        Cntrl = sender

        pat = Microsoft.VisualBasic.Left(sender.Name, 4)

        If (pat <> "Find") And (TypeOf sender Is System.Windows.Forms.Button = False) Then Call Activate()

	End Sub
	
	Private Sub Frm_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Click
		
		Call Activate()
		
	End Sub
	
	Private Sub EnhmProyp_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		
		Dim FullControlList As New List(Of System.Windows.Forms.Control)
		Dim fCtrl As System.Windows.Forms.Control
		
		' Add the Form's next control to the list.
		fCtrl = Me.GetNextControl(Me, True)
		FullControlList.Add(fCtrl)
		
		' GetNextControl walks the tab order until it returns Nothing, collecting every reachable
		' control.
		While Not fCtrl Is Nothing
			fCtrl = Me.GetNextControl(fCtrl, True)
			If Not fCtrl Is Nothing Then
				FullControlList.Add(fCtrl)
			End If
		End While
		
		For Each fCtrl In FullControlList
			AddHandler fCtrl.Click, New System.EventHandler(AddressOf ForAll_Click)
		Next 
		
		FixColors(Me)
		CountCtrls(Me, FldCnt)
		
		' Centres the form within the main window's client area, using MainClWid and MainClHei.
		Me.Left = CInt((MainClWid - Me.Width) / 2)
		Me.Top = CInt((MainClHei - Me.Height) / 2)
		
		ProBar.Minimum = 0
		ProBar.Maximum = 1
		ProBar.Value = 0
		
		Etos.Text = CStr(Year(Sdate))
		
		' A company preselected elsewhere is filled in and validated as if the user had left the
		' box.
		If Scomp <> "" Then
			Ccode.Text = Scomp
			Ccode_Leave(Ccode, New System.EventArgs())
		End If
		
	End Sub
	
	Private Sub EnhmProyp_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
		
		Dim KeyCode As Short = eventArgs.KeyCode
		' KeyData holds modifier flags above the low 16 bits, so a non-zero Shift means Shift,
		' Ctrl or Alt was held and none of the keys below are handled.
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		Dim ctlActive As System.Windows.Forms.Control
		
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
					Exodos()
				Case System.Windows.Forms.Keys.F3
					eventArgs.Handled = True
					ctlActive = Me.ActiveControl
					' The search only opens from the company box; F3 elsewhere still sets Keypr,
					' but Activated then exits early.
					If Strings.Left(ctlActive.Name, 5) = "Ccode" Then
						LbCompSrch.MdiParent = Main
						LbCompSrch.Show()
					End If
				Case System.Windows.Forms.Keys.F10
					eventArgs.Handled = True
					PrtProyp()
					KeyCode = 0
			End Select
		End If
		
		' Stored even for keys not handled, so the next activation decides focus from it.
		Keypr = KeyCode
		
	End Sub
	
	Private Sub Tools_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button1.Click, Button2.Click, Button3.Click
        Dim ts As System.Windows.Forms.ToolStripItem = eventSender
		' The action depends on the item's position in its tool strip: 0 prints, 1 updates, 2
		' closes.
		Select Case ts.Owner.Items.IndexOf(ts)
			Case 0 ' "εκτύπωση"
				Call PrtProyp()
			Case 1
                UpdateProyp()
			Case 2 'εξοδος
				Call Exodos()
		End Select
	End Sub
	
	Public Function CheckData() As Boolean
		
		If Val(Etos.Text) <= 2007 Then
			MsgBox("To έτος ενημέρωσης πρέπει να είναι >= 2008.", MsgBoxStyle.Information, "Ενημέρωση Προυπηρεσίας Εποχικών")
		End If
		
		' Both a non-blank company and a year of at least 2008 are needed; the message appears
		' only for the year.
		CheckData = Trim(Ccode.Text) <> "" And Val(Etos.Text) >= 2008
		
	End Function
	
	''' <summary>
	''' Builds a fixed-width preview with three total columns before the update and three after it,
	''' without changing data.
	''' </summary>
	Private Sub PrtProyp()
		
		Dim Litem As New Lbprint
		Dim RstErg As New ADODB.Recordset
		Dim i As Integer
		Dim j As Integer
		Dim MyTot As String
		Dim MyOut As String
		Dim MyStr As String
		Dim PrevProign As String
		Dim MonDays As String
		Dim CurDays As Integer
		Dim JustChk As Boolean
		
		JustChk = False
		
		If Not CheckData Then Exit Sub
		
		' Select All Ergazomenous from Ergaz
		' for the Employers Ergaz.Ccode,Ergaz.Ecode
		RstErg.Open("Select Eepon,Eonoma,EonomPat,EgenProyp,EkladProyp,EsumDays,Ccode,Ecode,EsymbStart,EorMhn,EorEtos From Ergaz Where Ccode='" & Replace(Trim(Ccode.Text), "'", "''") & "' And Eepox=1 Order By Eepon", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
		
		If RstErg.RecordCount > 0 Then
			ProBar.Minimum = 0
			ProBar.Maximum = RstErg.RecordCount
			ProBar.Value = 0
			RstErg.MoveFirst()
			Do 
				' LoadOneDates fills MonDays and MyOut; MyOut starts with a four-digit year and
				' its characters 5–6 are passed to SumDays as a month.
				Call LoadOneDates(RstErg.Fields(6).Value, RstErg.Fields(7).Value, Val(Etos.Text), 12, MonDays, MyOut, PrevProign)
				If Val(Strings.Left(MyOut, 4)) = Val(Etos.Text) Then
					' The report window opens only on the first matching row, so no window appears
					' when nothing matches.
					If Not JustChk Then
						Litem.MdiParent = Main
						Litem.Show()
						Litem.InitTitles("LbCompDt  ErgDt", "Εταιρεία  Εργ/μενος")
						JustChk = True
					End If
					' CurDays is EsumDays plus the days from SumDays; the same sum is used in
					' UpdateProyp, except that there the ninth argument is True.
					CurDays = RstErg.Fields(5).Value + SumDays(RstErg.Fields(6).Value, RstErg.Fields(7).Value, MonDays, RstErg.Fields(8).Value, Val(Etos.Text), Val(Mid(MyOut, 5, 2)), True, True, False, RstErg.Fields(9).Value, RstErg.Fields(10).Value, True)
					' Surname is padded to 31 characters; first name and father's name are cut to
					' 10 and padded to 11.
					MyStr = RstErg.Fields(0).Value & Space(31 - Len(RstErg.Fields(0).Value))
					MyStr = MyStr & Mid(RstErg.Fields(1).Value, 1, 10) & Space(11 - Len(Mid(RstErg.Fields(1).Value, 1, 10)))
					MyStr = MyStr & Mid(RstErg.Fields(2).Value, 1, 10) & Space(11 - Len(Mid(RstErg.Fields(2).Value, 1, 10)))
					MyTot = Format(RstErg.Fields(3).Value, "##,###,##0")
					MyStr = MyStr & Space(12 - Len(MyTot)) & MyTot & " "
					MyTot = Format(RstErg.Fields(4).Value, "##,###,##0")
					MyStr = MyStr & Space(12 - Len(MyTot)) & MyTot & " "
					MyTot = Format(CurDays, "##,###,##0")
					MyStr = MyStr & Space(12 - Len(MyTot)) & MyTot & " "
					' The after general total is the larger of the old general total and the new
					' branch total. For example, with EgenProyp 500, EkladProyp 300 and CurDays
					' 250, j is 550, so the after columns show 550, 550 and 0.
					i = RstErg.Fields(3).Value
					j = RstErg.Fields(4).Value + CurDays
					If j > i Then i = j
					MyTot = Format(i, "##,###,##0")
					MyStr = MyStr & Space(12 - Len(MyTot)) & MyTot & " "
					MyTot = Format(j, "##,###,##0")
					MyStr = MyStr & Space(12 - Len(MyTot)) & MyTot & " "
					MyTot = Format(0, "##,###,##0")
					MyStr = MyStr & Space(12 - Len(MyTot)) & MyTot & " "
					' The second argument carries Ccode and Ecode in fixed widths, used by the
					' report window as the line's key.
					Litem.PutLine(MyStr & "2    ", RstErg.Fields(6).Value & Space(47 - Len(RstErg.Fields(6).Value)) & RstErg.Fields(6).Value & Space(10 - Len(RstErg.Fields(6).Value)) & RstErg.Fields(7).Value & Space(10 - Len(RstErg.Fields(7).Value)))
				End If
				ProBar.Value = ProBar.Value + 1
				RstErg.MoveNext()
			Loop Until RstErg.EOF
			
			If JustChk Then
				Litem.FixTitles("Ενημέρωση Προυπυπηρεσίας Εποχικών", 0, False)
				Litem.FixTitles("                                                           Π ρ ο την ε ν η μ έ ρ ω σ η           Μ ε τ ά την ε ν η μ έ ρ ω σ η     ", 1, False)
				Litem.FixTitles("Επώνυμο                       |Ονομα     |Πατρώνυμο |  Γενική Πρ.|   Πρ.Κλάδου|Πρ.Εταιρείας|  Γενική Πρ.|   Πρ.Κλάδου|Πρ.Εταιρείας|", 2, True)
				Litem.Initprint(131, 3, 0, 0, True, True, False, "", "Demo Company", "")
				Litem.PictPages()
			End If
			
		End If
		
		RstErg.Close()
		RstErg = Nothing
		
		If Not JustChk Then
			Call ErrMess(18, "", "", 0)
			Exit Sub
		End If
		
	End Sub
	
	''' <summary>
	''' Applies the same arithmetic as the preview and writes it back, resetting EsumDays to 0 so it
	''' is not counted again.
	''' </summary>
	Private Sub UpdateProyp()
        Dim RstErg As New ADODB.Recordset
        Dim Total As Integer
        Dim MyTot As Integer
        Dim MyOut As String
        Dim PrevProign As String
        Dim MonDays As String
        Dim JustChk As Boolean

        JustChk = False

        If Not CheckData Then Exit Sub

        ' Select All Ergazomenous from Ergaz
        ' for the Employers Ergaz.Ccode,Ergaz.Ecode
        RstErg.Open("Select Eepon,Eonoma,EonomPat,EgenProyp,EkladProyp,EsumDays,Ccode,Ecode,EsymbStart,EorMhn,EorEtos From Ergaz Where Ccode='" & Replace(Trim(Ccode.Text), "'", "''") & "' And Eepox=1 Order By Eepon", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
        If RstErg.RecordCount > 0 Then
            RstErg.MoveFirst()
            Do
                Call LoadOneDates(RstErg.Fields(6).Value, RstErg.Fields(7).Value, Val(Etos.Text), 12, MonDays, MyOut, PrevProign)
                If Val(Strings.Left(MyOut, 4)) = Val(Etos.Text) Then
                    JustChk = True
                    Total = RstErg.Fields(3).Value
                    MyTot = RstErg.Fields(4).Value + RstErg.Fields(5).Value + SumDays(RstErg.Fields(6).Value, RstErg.Fields(7).Value, MonDays, RstErg.Fields(8).Value, Val(Etos.Text), Val(Mid(MyOut, 5, 2)), True, True, True, RstErg.Fields(9).Value, RstErg.Fields(10).Value, True)
                    ' EgenProyp never decreases; it only rises when the new branch total exceeds
                    ' it.
                    If MyTot > Total Then Total = MyTot
                    ' Each row is updated by its own Ccode and Ecode, while the read-only
                    ' recordset is still being walked.
                    MisCon.Execute("Update Ergaz Set EgenProyp=" & Total & ",EkladProyp=" & MyTot & ",EsumDays=0 " & "Where Ccode='" & Replace(RstErg.Fields(6).Value, "'", "''") & "' And Ecode='" & Replace(RstErg.Fields(7).Value, "'", "''") & "'", , ADODB.CommandTypeEnum.adCmdText)
                End If
                RstErg.MoveNext()
            Loop Until RstErg.EOF
        End If

        RstErg.Close()

        ' Error 18 is shown when no row matched the year, the same outcome as in PrtProyp.
        If Not JustChk Then
            Call ErrMess(18, "", "", 0)
        Else
            MsgBox("Η ενημέρωση έγινε με επιτυχία.", MsgBoxStyle.Information, "Ενημέρωση Προυπηρεσίας Εποχικών")
        End If

        RstErg = Nothing

    End Sub
	
End Class
