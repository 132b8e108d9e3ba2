' Records a suspension period for the employees of one company by adding rows to ErgEnerg. It can
' also list, print or delete those rows. A company code in Ccode and two dates in HmDat0 and
' HmDat1 drive every query, and CcodeCmd binds the trimmed code as the only query parameter. The
' list, the printout and the update all use the same employee filter and the same Order By Eepon,
' so row N means the same employee in each. The character at position N of the global ScrStr, when
' it is "1", excludes that employee from the update and prints as OXI. KeyPr carries the last
' handled key into the Activated handler.
Option Strict Off
Option Explicit On
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Public Class AnastLeit
	Inherits System.Windows.Forms.Form
	''' <summary>
	''' Shared by Epilbut_Click and UpdErg, so each must close it before the other can open it
	''' again.
	''' </summary>
	Dim RstRslt As New ADODB.Recordset
	Dim KeyPr As Short
	''' <summary>
	''' Filled by CountCtrls in Load and passed to Lbmodule for Return, Up and Down navigation.
	''' </summary>
	Dim FldCnt As Short
	Dim Sql As String
	''' <summary>
	''' One-based position of the current row, used to index ScrStr.
	''' </summary>
	Dim RowNo As Integer
	
	''' <summary>
	''' Builds a command on MisCon whose single positional parameter is the trimmed company code, so
	''' every query passed here may contain exactly one "?". Date values are concatenated into the
	''' text as literals instead.
	''' </summary>
	Private Function CcodeCmd(ByVal CmdText As String) As ADODB.Command
		Dim Cmd As New ADODB.Command
		
		Cmd.ActiveConnection = MisCon
		Cmd.CommandText = CmdText
		Cmd.Parameters.Append(Cmd.CreateParameter("Ccode", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, 255, Trim(Ccode.Text)))
		CcodeCmd = Cmd
	End Function
	
	Private Sub Cal_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Cal.Click
		' The control array index picks the target box: 0 fills the start date and 1 fills the end
		' date, from the Wdate value left by the calendar dialog.
		Dim Index As Short = Cal.GetIndex(eventSender)
		Lbcalendar.ShowDialog
		Select Case Index
			Case 0
				HmDat0.Text = Wdate
			Case 1
				HmDat1.Text = Wdate
		End Select
	End Sub
	
	Private Sub DelBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DelBut.Click
		If Trim(Ccode.Text) = "" Then Exit Sub
		If MsgBox("Το πρόγραμμα θα διαγράψει τις ημερομηνίες απενεργοποίησης των εργαζόμένων της επιλεγμένης εταιρείας της " & HmDat0.Text & ".", MsgBoxStyle.YesNo + MsgBoxStyle.Information, "ΠΡΟΣΟΧΗ") = MsgBoxResult.Yes Then
			' Deletes only Dtype 0 rows whose Dapenerg equals the start date written as yyyyMMdd.
			' HmDat0 must hold a parseable date here, otherwise CDate raises an error.
			CcodeCmd("Delete From ErgEnerg Where Ccode=? And Dapenerg='" & Format(CDate(HmDat0.Text), "yyyyMMdd") & "' And Dtype=0").Execute(, , ADODB.CommandTypeEnum.adCmdText)
			ErrMess(27, "", "", 0)
		End If
	End Sub
	
	Private Sub HmDat_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles HmDat0.Enter, HmDat1.Enter
		eventSender.Selectionstart = 0
		eventSender.SelectionLength = eventSender.MaxLength
	End Sub
	
	Private Sub HmDat_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles HmDat0.Leave, HmDat1.Leave
		Dim InpDate As String
		
		InpDate = Trim(eventSender.Text)
		' Text that FixDate rejects is blanked, so later checks see an empty field rather than a
		' bad date.
		If InpDate <> "" And FixDate(InpDate) = False Then InpDate = ""
		eventSender.Text = InpDate
	End Sub
	
	Private Sub Ccode_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ccode.Leave
		Dim RstCe As New ADODB.Recordset
		
		If Trim(Ccode.Text) = "" Then
			Cepon.Text = ""
		Else
			' Keyset cursor so RecordCount is a real count, which the test below depends on.
			RstCe.Open(CcodeCmd("Select Cepon From Company Where Ccode=?"), , ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
			If RstCe.RecordCount > 0 Then
				Cepon.Text = RstCe.Fields(0).Value
			Else
				' An unknown code clears both boxes, so no stale company name remains beside a
				' code that does not exist.
				Ccode.Text = ""
				Cepon.Text = ""
			End If
			RstCe.Close()
			RstCe = Nothing
		End If
	End Sub
	
	Private Sub Epilbut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles EpilBut.Click
		Dim RowNo, ColNo As Short
		Dim Sql, OpStr As String
		Dim FldArr(1) As String
		
		OpStr = ""
		' The subquery returns the newest Dtype 0 Dapenerg at or after a fixed month. Comparing
		' yyyyMM prefixes as strings orders them by date. Exists keeps only employees with an
		' ErgDates row whose Dapol is blank or falls in or after the month of Sdate.
		Sql = "Select Eepon,Eonoma,(Select Top 1 Dapenerg From ErgEnerg Where ErgEnerg.Ccode=Ergaz.Ccode And ErgEnerg.Ecode=Ergaz.Ecode And Left(Dapenerg,6)>='202101' And Dtype=0 Order By Dapenerg DESC) From Ergaz Where Rtrim(EtamCod)<>'' And EypalOrom<=3 And Ccode=? And Exists (Select Dapol From ErgDates Where ErgDates.Ccode=Ergaz.Ccode And ErgDates.Ecode=Ergaz.Ecode And (Rtrim(Dapol)='' Or Left(Dapol,6)>='" & Format(Sdate, "yyyyMM") & "')) Order By Eepon"
		RstRslt.Open(CcodeCmd(Sql), , ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
		If RstRslt.RecordCount > 0 Then
			RstRslt.MoveFirst()
			Do 
				If Not IsDBNull(RstRslt.Fields(2).Value) Then
					' Rewrites yyyyMMdd as dd/MM/yyyy by slicing characters 7-8, 5-6 and 1-4.
					' Entries are joined with "|" for Lbscroll.
					OpStr = OpStr & Trim(RstRslt.Fields(0).Value) & " " & Trim(RstRslt.Fields(1).Value) & " " & Mid(RstRslt.Fields(2).Value, 7, 2) & "/" & Mid(RstRslt.Fields(2).Value, 5, 2) & "/" & Mid(RstRslt.Fields(2).Value, 1, 4) & "|"
				Else
					OpStr = OpStr & Trim(RstRslt.Fields(0).Value) & " " & Trim(RstRslt.Fields(1).Value) & "|"
				End If
				RstRslt.MoveNext()
			Loop Until RstRslt.EOF = True
		End If
		RstRslt.Close()
		If OpStr <> "" Then
			Lbscroll.MdiParent = Main
			Lbscroll.Show()
			' Centres the list inside the main window's client area.
			ColNo = (MainClWid - Lbscroll.Width) / 2
			RowNo = (MainClHei - Lbscroll.Height) / 2
			Lbscroll.InitScroll(ColNo, RowNo, "Επιλογή Εργαζομένων", OpStr, True)
		End If
		' Setting KeyPr to F4 makes the next Activated event neither reload the company nor move
		' focus back to Ccode.
		KeyPr = System.Windows.Forms.Keys.F4
	End Sub
	
	Private Sub AnastLeit_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
		RstRslt = Nothing
		' Load clears CompSel and closing sets it again.
		CompSel = True
	End Sub
	
	Private Sub Exodos()
		Close()
	End Sub
	
	Private Sub Find_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Find.Click
		Ccode.Focus()
		' Ccode gets focus first, so the F3 search result lands in the company field when the form
		' is reactivated.
		AnastLeit_KeyDown(Me, New System.Windows.Forms.KeyEventArgs(System.Windows.Forms.Keys.F3))
	End Sub
	
	Private Sub AnastLeit_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
		If Me.WindowState = System.Windows.Forms.FormWindowState.Minimized Then Exit Sub
		If KeyPr = System.Windows.Forms.Keys.F3 Then
			' After an F3 search, a non-blank Gcode(0) becomes the company and is checked through
			' Ccode_Leave.
			If Trim(Gcode(0)) <> "" Then
				Ccode.Text = Trim(Gcode(0))
				Ccode_Leave(Ccode, New System.EventArgs())
			End If
			HmDat0.Focus()
		End If
		If KeyPr = 0 Then Ccode.Focus()
	End Sub
	
	Private Sub ForAll_Click(ByVal sender As Object, ByVal e As System.EventArgs)
		Dim cntrl As System.Windows.Forms.Control
		
		cntrl = CType(sender, System.Windows.Forms.Control)
		' A click on any control activates the form, except buttons and controls whose names start
		' with "Find".
		If Microsoft.VisualBasic.Left(CStr(sender.Name), 4) <> "Find" And Not TypeOf sender Is System.Windows.Forms.Button Then
			Activate()
		End If
	End Sub
	
	Private Sub Frm_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Click
		Activate()
	End Sub
	
	Private Sub AnastLeit_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim controlList As New List(Of System.Windows.Forms.Control)()
        Dim childControl As System.Windows.Forms.Control
        Dim nextControl As Control

        ' Walks the whole tab order from the form, collecting each control until GetNextControl
        ' returns Nothing.
        nextControl = GetNextControl(Me, True)
        controlList.Add(nextControl)
        While Not nextControl Is Nothing
            nextControl = GetNextControl(nextControl, True)
            If Not nextControl Is Nothing Then
                controlList.Add(nextControl)
            End If
        End While

        ' Write click procedure for each control.
        For Each childControl In controlList
            AddHandler childControl.Click, AddressOf ForAll_Click
        Next

        Me.Top = VB6.TwipsToPixelsY(150)
        Me.Left = VB6.TwipsToPixelsX(160)

		KeyPr = 0
		CompSel = False
		' Clearing ScrStr means no employee is excluded until it is filled again.
		ScrStr = ""
		LoadPrtImages(Me, 4, ImgLst, Tools)
		FixColors(Me)
		CountCtrls(Me, FldCnt)
		If Scomp <> "" Then Ccode.Text = Scomp : Ccode_Leave(Ccode, New System.EventArgs())
		HmDat0.Text = "18/03/2020"
		HmDat1.Text = "30/04/2020"
		Warn1.BackColor = System.Drawing.ColorTranslator.FromHtml("&H80FFFF")
		Warn2.BackColor = System.Drawing.ColorTranslator.FromHtml("&H80FFFF")
	End Sub
	
	Private Sub AnastLeit_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		' The upper word of KeyData holds the modifier flags, so only keys pressed without Shift,
		' Ctrl or Alt are handled.
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		
		If Shift = 0 Then
			Select Case KeyCode
				Case System.Windows.Forms.Keys.Return
					eventArgs.Handled = True
					' Return and Down both move forward through the fields; Up moves back.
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
					LbCompSrch.MdiParent = Main
					LbCompSrch.Show()
				Case System.Windows.Forms.Keys.F6
					If EpilBut.Enabled = True Then Epilbut_Click(EpilBut, New System.EventArgs())
				Case System.Windows.Forms.Keys.F10
					eventArgs.Handled = True
					PrtErg()
					KeyCode = 0
			End Select
		End If
		' Return, Up, Down and F10 leave KeyPr at 0, which makes Activated focus Ccode again.
		KeyPr = KeyCode
	End Sub
	
	Private Sub Tools_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button1.Click, Button2.Click, Button3.Click
		Dim TST As System.Windows.Forms.ToolStripItem = eventSender
		' The toolbar position selects the action: 0 prints, 1 writes the rows and then opens
		' IntAnastLeit, 2 closes the form.
		Dim Tindex As Integer = TST.Owner.Items.IndexOf(TST)
		Select Case Tindex
			Case 0
				PrtErg()
			Case 1
				If Trim(Ccode.Text) = "" Or IsDate(CDate(HmDat0.Text)) = False Or IsDate(CDate(HmDat1.Text)) = False Then Exit Sub
				UpdErg()
				IntAnastLeit.ShowDialog()
			Case 2
				Exodos()
		End Select
	End Sub
	
	Private Sub PrtErg()
		Dim PrintObj As New Lbprint
		Dim TmpStr As String
		Dim RstPr As New ADODB.Recordset
		
		KeyPr = 0
		' Resetting RowNo keeps ScrStr indexing aligned with the first printed row.
		RowNo = 0
		If Trim(Ccode.Text) = "" Or IsDate(CDate(HmDat0.Text)) = False Or IsDate(CDate(HmDat1.Text)) = False Then Exit Sub
		' The last column is the Dapol with the highest Dpros among the qualifying ErgDates rows.
		' It is blank for employees still active.
		Sql = "Select Ccode,Ecode,Eepon,Eonoma,EonomPat,(Select Top 1 Dapol From ErgDates Where ErgDates.Ccode=Ergaz.Ccode And ErgDates.Ecode=Ergaz.Ecode And (Rtrim(Dapol)='' Or Left(Dapol,6)>='" & Format(Sdate, "yyyyMM") & "') Order By Dpros DESC) From Ergaz Where Rtrim(EtamCod)<>'' And EypalOrom<=3 And Ccode=? And Exists (Select Dapol From ErgDates Where ErgDates.Ccode=Ergaz.Ccode And ErgDates.Ecode=Ergaz.Ecode And (Rtrim(Dapol)='' Or Left(Dapol,6)>='" & Format(Sdate, "yyyyMM") & "')) Order By Eepon"
		RstPr.Open(CcodeCmd(Sql), , ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
		If RstPr.RecordCount > 0 Then
			PrintObj.MdiParent = Main
			PrintObj.Show()
			PrintObj.InitTitles("LbCompDt  ErgDt", "Εταιρεία  Εργ/μενος ")
			RstPr.MoveFirst()
			' Pads the company name to 41 characters. For example, a 10-character name gets 31
			' spaces.
			PrintObj.PutLine(Cepon.Text & New String(" ", 41 - Len(Cepon.Text)) & "1^   ", Ccode.Text)
			Do 
				RowNo = RowNo + 1
				' Fixed-width columns of 11, 31, 16 and 16 characters, then the date as dd/MM/yyyy
				' or 10 spaces when Dapol is blank.
				TmpStr = RstPr.Fields(1).Value & New String(" ", 11 - Len(RstPr.Fields(1).Value)) & RstPr.Fields(2).Value & New String(" ", 31 - Len(RstPr.Fields(2).Value)) & RstPr.Fields(3).Value & New String(" ", 16 - Len(RstPr.Fields(3).Value)) & RstPr.Fields(4).Value & New String(" ", 16 - Len(RstPr.Fields(4).Value)) & IIf(Trim(RstPr.Fields(5).Value) = "", New String(" ", 10), Mid(RstPr.Fields(5).Value, 7, 2) & "/" & Mid(RstPr.Fields(5).Value, 5, 2) & "/" & Mid(RstPr.Fields(5).Value, 1, 4)) & "   "
				' Leaving dates inside a fixed yyyyMMdd range get a label instead of the yes/no
				' flag, by plain string comparison.
				If RstPr.Fields(5).Value >= "20200301" And RstPr.Fields(5).Value <= "20200315" Then
					TmpStr = TmpStr & "Αποχώρηση"
				Else
					' A "1" at this row's position prints OXI. Any other character, or a ScrStr
					' shorter than the row number, prints NAI.
					If Mid(ScrStr, RowNo, 1) = "1" Then
						TmpStr = TmpStr & "OXI      "
					Else
						TmpStr = TmpStr & "NAI      "
					End If
				End If
				PrintObj.PutLine(TmpStr & "2    ", RstPr.Fields(0).Value & New String(" ", 47 - Len(RstPr.Fields(0).Value)) & RstPr.Fields(0).Value & New String(" ", 10 - Len(RstPr.Fields(0).Value)) & RstPr.Fields(1).Value & New String(" ", 10 - Len(RstPr.Fields(1).Value)))
				RstPr.MoveNext()
			Loop Until RstPr.EOF
			PrintObj.FixTitles("Επιλεγμένοι Εργαζόμενοι (Αναστολή Λειτουργίας από " & HmDat0.Text & " εως " & HmDat1.Text & ")", 0, False)
			PrintObj.FixTitles("Εταιρεία                               |", 1, True)
			PrintObj.FixTitles("Κωδικός   |Επώνυμο                       |Ονομα          |Πατρώνυμο      |Ημ/νια Απόλ.|Αναστολή |", 2, True)
			PrintObj.Initprint(97, 3, 0, 0, True, True, False, "", "Sample Software Ltd", "")
			PrintObj.PictPages()
        Else
            ErrMess(18, "", "", 0)
		End If
		RstPr.Close()
		RstPr = Nothing
	End Sub
	
	Private Sub UpdErg()
		Sql = "Select Ccode,Ecode,EypalOrom,(Select Top 1 Dapenerg From ErgEnerg Where ErgEnerg.Ccode=Ergaz.Ccode And ErgEnerg.Ecode=Ergaz.Ecode And Dapenerg='" & Format(CDate(HmDat0.Text), "yyyyMMdd") & "' And Dtype=0) From Ergaz Where Rtrim(EtamCod)<>'' And EypalOrom<=3 And Ccode=? And Exists (Select Dapol From ErgDates Where ErgDates.Ccode=Ergaz.Ccode And ErgDates.Ecode=Ergaz.Ecode And (Rtrim(Dapol)='' Or Left(Dapol,6)>='" & Format(Sdate, "yyyyMM") & "')) Order By Eepon"
		RstRslt.Open(CcodeCmd(Sql), , ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
		If RstRslt.RecordCount > 0 Then
			RowNo = 0
            ProBar.Minimum = 0
            ' The static cursor gives an exact RecordCount, so the bar reaches its maximum on the
            ' last row.
            ProBar.Maximum = RstRslt.RecordCount
            ProBar.Value = 0
			RstRslt.MoveFirst()
			Do 
				RowNo = RowNo + 1
				ProBar.Value = ProBar.Value + 1
				' Skips rows flagged "1" in ScrStr. An empty ScrStr includes every row.
				If Mid(ScrStr, RowNo, 1) <> "1" Or ScrStr = "" Then
					If IsDBNull(RstRslt.Fields(3).Value) = True Then
						' Inserts a Dtype 0 row from the start date to the end date with zero day
						' and hour counts. Depan is the integer CheckState of C4690.
						MisCon.Execute("Insert Into ErgEnerg (Ccode,Ecode,Dapenerg,Denerg,DpDays,DxDays,DpHours,DxHours,Dtype,Depan) Values ('" & RstRslt.Fields(0).Value & "','" & RstRslt.Fields(1).Value & "','" & Format(CDate(HmDat0.Text), "yyyyMMdd") & "','" & Format(CDate(HmDat1.Text), "yyyyMMdd") & "',0,0,0,0,0," & CStr(C4690.CheckState) & ")", , ADODB.CommandTypeEnum.adCmdText)
					Else
						If RstRslt.Fields(3).Value < Format(CDate(HmDat0.Text), "yyyyMMdd") Then
							MisCon.Execute("Insert Into ErgEnerg (Ccode,Ecode,Dapenerg,Denerg,DpDays,DxDays,DpHours,DxHours,Dtype,Depan) Values ('" & RstRslt.Fields(0).Value & "','" & RstRslt.Fields(1).Value & "','" & Format(CDate(HmDat0.Text), "yyyyMMdd") & "','" & Format(CDate(HmDat1.Text), "yyyyMMdd") & "',0,0,0,0,0," & CStr(C4690.CheckState) & ")", , ADODB.CommandTypeEnum.adCmdText)
						End If
					End If
				End If
				RstRslt.MoveNext()
			Loop Until RstRslt.EOF = True
		End If
		' Closing frees RstRslt so Epilbut_Click or a later update can reopen it.
		RstRslt.Close()
	End Sub
End Class
