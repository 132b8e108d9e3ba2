' Builds a yearly employee-employment statistics report for one company. The form collects a year,
' a month and a company code. CalcApasx loads the twelve months of records ending at that month
' into the shared recordset. It merges consecutive rows of one employee whose employment
' attributes are unchanged into runs and counts each run's distinct months. PutOneErg adds each
' finished run to a per-category table indexed by that month count, and PrtResults turns the
' tables into weighted average-headcount lines on an Lbprint report.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility
Imports Microsoft.VisualBasic.Compatibility.VB6
Imports System.Collections.Generic
Public Class StatsErg
	Inherits System.Windows.Forms.Form
	''' <summary>
	''' Shared between CalcApasx, which opens and closes it, and GetValues, which reads its current
	''' row.
	''' </summary>
	Dim RstRslt As New ADODB.Recordset
	''' <summary>
	''' KeyPr holds the last key code left by StatsErg_KeyDown, where 0 means a navigation or
	''' calculate key. FldCnt is filled by CountCtrls and passed to the Lbmodule navigation calls.
	''' </summary>
	Dim KeyPr, FldCnt As Short

    Private Sub Mon_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Mon.Enter
        With Mon
            .SelectionStart = 0
            ' Selecting the whole text lets typing replace the old month.
            .SelectionLength = .MaxLength
        End With
    End Sub

    Private Sub Mon_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Mon.Leave
        FixNumTxt(Mon, 0, False)
        ' Any month outside 1 to 12, including empty or non-numeric text that Val turns into 0,
        ' falls back to the month of Sdate.
        If Val(Mon.Text) = 0 Or Val(Mon.Text) > 12 Then
            Mon.Text = Month(Sdate)
        End If
    End Sub
	
	Private Sub Exodos()
		
		Me.Close()
		
	End Sub
	
	Private Sub StatsErg_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
		
		If Me.WindowState = FormWindowState.Minimized Then Exit Sub
		' Focus moves to the year box only when the last key was 0. Otherwise activating the form
		' does not take focus from the current field.
		If KeyPr = 0 Then Etos.Focus()
		
	End Sub
	
	Private Sub Frm_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Click
		Me.Activate()
	End Sub
	Private Sub ForAll_Click(ByVal sender As Object, ByVal e As System.EventArgs)
		Dim Ctrl As System.Windows.Forms.Control
		Ctrl = CType(sender, System.Windows.Forms.Control)
		' Clicking any control other than a button or a control whose name starts with "Find"
		' re-activates the form, which runs StatsErg_Activated.
		If VB.Left(sender.Name, 4) <> "Find" And Not TypeOf sender Is System.Windows.Forms.Button Then Me.Activate()
	End Sub
	
	Private Sub StatsErg_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' Collects the form's controls in tab order, so that every one can get the shared click
        ' handler.
        Dim ts As Control = Me.GetNextControl(Me, True)
        Dim tList As New List(Of Control)
        tList.Add(ts)
        Do While ts IsNot Nothing
            ts = GetNextControl(ts, True)
            If ts IsNot Nothing Then
                tList.Add(ts)
            End If
        Loop
        For Each ctl As Control In tList
            AddHandler ctl.Click, AddressOf ForAll_Click
        Next
		' The form position is given in twips and converted to pixels.
		Top = VB6.TwipsToPixelsY(150)
		Left = VB6.TwipsToPixelsX(160)
		KeyPr = 0
		' Hides the second toolbar item, so only items 0 and 2 are normally clickable.
		Tools.Items(1).Visible = False
		FixColors(Me)
		CountCtrls(Me, FldCnt)
		LoadPrtImages(Me, 0, ImgLst, Tools)
		' The year, month and company default to Sdate and Scomp. LoadFrmComp then works from the
		' company code.
		Etos.Text = CStr(Year(Sdate))
		Mon.Text = CStr(Month(Sdate))
		Ccode.Text = Scomp
        LoadFrmComp(Me, Ccode.Text, Cepon.Text)
	End Sub
	
	Private Sub StatsErg_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		' The modifier bits sit above the low 16 bits of KeyData, so Shift is 0 only when no
		' Shift, Ctrl or Alt is held. Only unmodified keys are handled.
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		If Shift = 0 Then
			Select Case KeyCode
				Case System.Windows.Forms.Keys.Return
					eventArgs.Handled = True
					' Return and Down both advance through the fields, and Up goes back. Clearing
					' KeyCode makes KeyPr 0 afterwards.
					Lbmodule.KeyDown(Me, FldCnt, ActiveControl.TabIndex, True)
					KeyCode = 0
				Case System.Windows.Forms.Keys.Up
					eventArgs.Handled = True
					Lbmodule.KeyUp(Me, FldCnt, ActiveControl.TabIndex, True)
					KeyCode = 0
				Case System.Windows.Forms.Keys.Down
					eventArgs.Handled = True
					Lbmodule.KeyDown(Me, FldCnt, ActiveControl.TabIndex, True)
					KeyCode = 0
				Case System.Windows.Forms.Keys.Escape
					eventArgs.Handled = True
                    Exodos()
				Case System.Windows.Forms.Keys.F10
					eventArgs.Handled = True
					CalcApasx()
					KeyCode = 0
			End Select
		End If
		KeyPr = KeyCode
	End Sub
    Private Sub Tools_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button1.Click, Button3.Click, Button2.Click
        Dim Button As ToolStripItem = eventSender
        ' Acts on the clicked item's position in its tool strip, not on which button handler
        ' fired.
        Select Case Button.Owner.Items.IndexOf(Button)
            Case 0, 1
                CalcApasx()
            Case 2
                Exodos()
        End Select
    End Sub
	
	Private Sub Etos_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Etos.Enter
        With Etos
            .SelectionStart = 0
            .SelectionLength = .MaxLength
        End With
	End Sub
	
	Private Sub Etos_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Etos.Leave
		FixNumTxt(Etos, 0, False)
		If VB.Len(VB.Trim(Etos.Text)) < 4 Then Etos.Text = CStr(Year(Sdate))
	End Sub
	
	Private Sub CalcApasx()
		Dim OypalOrom, Omon, Ofull, Oplhres, Oweek, Omonth, Oepox As Byte
		Dim Ohours As Integer
		Dim Prt As New Lbprint
		Dim I As Byte
		Dim Oerg As String
		' Each table row is a month count minus one. The second dimension of EmerAp holds daily
		' hours 1 to 7, and that of EekperAp holds rotation days 1 to 4.
		Dim EmerAp(11, 6) As Short, EekperAp(11, 3) As Short, EplhrAp(11) As Short, EepoxAp(11) As Short, EelefAp(11) As Short
		Dim EergAp(11) As Short
		Dim Mmer(11), Mplhr(11), Mepox(11), Mekper(11), Melef(11) As Single
		
		On Error GoTo CalcErr
		
		For I = 0 To 11
			EplhrAp(I) = 0
			EergAp(I) = 0
			EmerAp(I, 0) = 0
			EmerAp(I, 1) = 0
			EmerAp(I, 2) = 0
			EmerAp(I, 3) = 0
			EmerAp(I, 4) = 0
			EmerAp(I, 5) = 0
			EmerAp(I, 6) = 0
			EekperAp(I, 0) = 0
			EekperAp(I, 1) = 0
			EekperAp(I, 2) = 0
			EekperAp(I, 3) = 0
			EelefAp(I) = 0
			Mekper(I) = 0
			Melef(I) = 0
			Mmer(I) = 0
			Mepox(I) = 0
			Mplhr(I) = 0
		Next I
		' Picks a rolling twelve-month window. For example, year 2023 and month 6 take months 7 to
		' 12 of 2022 plus 1 to 6 of 2023. With month 12, only the chosen year qualifies. Rows are
		' ordered by employee, then by year and month, so each employee's rows arrive together.
		' The company code's quotes are doubled.
		RstRslt.Open("Select KinsIst.Ecode,Imonth,Ifull,Iplhres,Iweek,Iepox,IypalOrom,Ihours,Ehours,Ietos " & "From KinsIst Inner Join Ergaz On KinsIst.Ccode=Ergaz.Ccode And KinsIst.Ecode=Ergaz.Ecode " & "Where KinsIst.Ccode='" & Replace(Ccode.Text, "'", "''") & "' And ((Ietos=" & Val(Etos.Text) - 1 & " And Imonth>=" & Val(Mon.Text) + 1 & ") Or " & "(Ietos=" & Val(Etos.Text) & " And Imonth<=" & Val(Mon.Text) & ")) And Iapod In (0,6) " & "Order By KinsIst.Ccode,KinsIst.Ecode,Ietos,Imonth", miscon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
        If RstRslt.RecordCount > 0 Then
            Progbar.Value = 0
            Progbar.Minimum = 0
            ' The keyset cursor provides RecordCount, which sets the progress range.
            Progbar.Maximum = RstRslt.RecordCount
            Prt.MdiParent = Main
            Prt.Show()
            Prt.InitTitles("LbCompDt  YpoDt     ErgDt", "Εταιρεία  Υποκ/μα   Εργ/μενος")
            Prt.PutLine(Trim(Cepon.Text) + VB.StrDup(40 - Len(Trim(Cepon.Text)), " ") + "1^   ", Ccode.Text)
            I = 0
            Oerg = ""
            Omonth = 0
            RstRslt.MoveFirst()
            Do Until RstRslt.EOF
                ' Hours come from Ihours, or from Ehours when Ihours is zero. Values above 8 lose
                ' 8, matching the adjustment in GetValues so the two can be compared.
                Omon = IIf(RstRslt.Fields("Ihours").Value <> 0, RstRslt.Fields("Ihours").Value, RstRslt.Fields("Ehours").Value)
                If Omon > 8 Then Omon = Omon - 8
                ' A run ends when the employee or any classifying attribute differs from the
                ' previous row. The empty Oerg test skips this on the first row.
                If (Oerg <> RstRslt.Fields(0).Value Or Ofull <> RstRslt.Fields(2).Value Or Oplhres <> RstRslt.Fields(3).Value Or Oweek <> RstRslt.Fields(4).Value Or Omon <> CInt(Ohours) Or Oepox <> RstRslt.Fields(5).Value Or OypalOrom <> RstRslt.Fields(6).Value) And Oerg <> "" Then
                    If I <> 0 Then PutOneErg(OypalOrom, EelefAp, I, Ofull, EergAp, EplhrAp, Oplhres, Ohours, EmerAp, Oweek, EekperAp, Omonth, Oepox)
                End If
                ' Rows repeating the same month do not add to the run's month count.
                If Omonth <> RstRslt.Fields(1).Value Then I = I + 1
                ' Stores this row as the comparison base for the next row. It must come after the
                ' change test.
                GetValues(Oerg, Ofull, Oplhres, Oweek, Ohours, Oepox, OypalOrom, Omonth)
                Progbar.Value = Progbar.Value + 1
                RstRslt.MoveNext()
            Loop
            ' Flushes the last run, which the loop never closes.
            PutOneErg(OypalOrom, EelefAp, I, Ofull, EergAp, EplhrAp, Oplhres, Ohours, EmerAp, Oweek, EekperAp, Omonth, Oepox)
            ' EergAp is passed where the seasonal table is expected, so seasonal full-time counts
            ' are stored and printed through it.
            PrtResults(EplhrAp, Prt, EergAp, EelefAp, Mplhr, Mepox, Mekper, EmerAp, EekperAp, Mmer, Melef)
            Prt.FixTitles("Στατιστικά Απασχόλησης Εργαζομένων Ετους " & Etos.Text, 0, False)
            Prt.FixTitles("Εταιρεία                                |", 1, True, 1)
            Prt.FixTitles("Περιγραφή                     |Εργαζόμενοι|Μήνες Απασχόλησης|      Τύπος      |Μ.Ο. Εργαζομένων|", 2, True)
            Prt.Initprint(96, 3, 0, 0, True, True, False, "", "Demo Corp", "")
            Prt.PictPages()
        End If
        GoTo CalcEnd
CalcErr:
        ' Any runtime error, such as an out-of-range table index, reports the employee being
        ' processed and then falls through to cleanup.
        MsgBox("Λανθασμένα στοιχεία στον εργαζόμενο " & Oerg, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
CalcEnd:
        ' Closing the module-level recordset lets the next calculation open it again.
        If RstRslt.State = ADODB.ObjectStateEnum.adStateOpen Then RstRslt.Close()
        Progbar.Value = 0
    End Sub
	
	Private Sub PrtResults(ByRef EplhrAp() As Short, ByRef Prt As Lbprint, ByRef EepoxAp() As Short, ByRef EelefAp() As Short, ByRef Mplhr() As Single, ByRef Mepox() As Single, ByRef Mekper() As Single, ByRef EmerAp(,) As Short, ByRef EekperAp(,) As Short, ByRef Mmer() As Single, ByRef Melef() As Single)
		Dim I As Byte
		Dim oep As Byte
		Dim Ori As String
		Dim MTot As Single
		
		' MTot adds up every printed average across all five blocks for the final total line.
		MTot = 0
		'**************           1η Γραμμή
		For I = 0 To 11
			If EplhrAp(I) <> 0 Then
				Ori = "Με πλήρη απασχόληση            "
				' Each line holds a label, the employee count right-aligned in 11 columns, the
				' month count in 17 columns and the formula as text. It is then padded to column
				' 79 before the average.
				Ori = Ori & StrDup(11 - Len(CStr(EplhrAp(I))), " ") & EplhrAp(I) & " "
				Ori = Ori & StrDup(17 - Len(CStr(I + 1)), " ") & I + 1 & " "
				Ori = Ori & EplhrAp(I) & "*" & I + 1 & "/12"
				Ori = Ori & StrDup(79 - Len(Ori), " ")
				' Average headcount is employees times months over 12. For example, 5 full-time
				' employees for 9 months give 5*9/12 = 3.7500.
				Mplhr(I) = EplhrAp(I) * (I + 1) / 12
				Ori = Ori & StrDup(16 - Len(Format(Mplhr(I), "###0.0000")), " ") & Format(Mplhr(I), "###0.0000")
				Prt.PutLine(Ori & "2    ", "")
				MTot = MTot + Mplhr(I)
			End If
		Next I
		'*********            2η Γραμμή
		For I = 0 To 11
			If EepoxAp(I) <> 0 Then
				Ori = "Με πλήρη απασχόληση εποχιακοί  "
				Ori = Ori & StrDup(11 - Len(CStr(EepoxAp(I))), " ") & EepoxAp(I) & " "
				Ori = Ori & StrDup(17 - Len(CStr(I + 1)), " ") & I + 1 & " "
				Ori = Ori & EepoxAp(I) & "*" & I + 1 & "/12"
				Ori = Ori & StrDup(79 - Len(Ori), " ")
				Mepox(I) = EepoxAp(I) * (I + 1) / 12
				Ori = Ori & StrDup(16 - Len(Format(Mepox(I), "###0.0000")), " ") & Format(Mepox(I), "###0.0000")
				Prt.PutLine(Ori & "2    ", "")
				MTot = MTot + Mepox(I)
			End If
		Next I
		'*********            3η Γραμμή
		For I = 0 To 11
			For oep = 0 To 6
				If EmerAp(I, oep) <> 0 Then
					Ori = "Με μερική απασχόληση           "
					Ori = Ori & StrDup(11 - Len(CStr(EmerAp(I, oep))), " ") & EmerAp(I, oep) & " "
					Ori = Ori & StrDup(17 - Len(CStr(I + 1)), " ") & I + 1 & " "
					Ori = Ori & EmerAp(I, oep) & "*" & I + 1 & "/12 " & oep + 1 & "/8"
					Ori = Ori & StrDup(79 - Len(Ori), " ")
					' Part-time rows are further weighted by hours over 8. For example, 3
					' employees at 4 hours for 6 months give 3*(6/12)*(4/8) = 0.7500.
					Mmer(I) = EmerAp(I, oep) * ((I + 1) / 12) * ((oep + 1) / 8)
					Ori = Ori & StrDup(16 - Len(Format(Mmer(I), "###0.0000")), " ") & Format(Mmer(I), "###0.0000")
					Prt.PutLine(Ori & "2    ", "")
					MTot = MTot + Mmer(I)
				End If
			Next oep
		Next I
		'************         4η Γραμμή
		For I = 0 To 11
			For oep = 0 To 3
				If EekperAp(I, oep) <> 0 Then
					Ori = "Με εκ περιτροπης απασχόληση    "
					Ori = Ori & StrDup(11 - Len(CStr(EekperAp(I, oep))), " ") & EekperAp(I, oep) & " "
					Ori = Ori & StrDup(17 - Len(CStr(I + 1)), " ") & I + 1 & " "
					Ori = Ori & EekperAp(I, oep) & "*" & I + 1 & "/12 " & oep + 1 & "/5"
					Ori = Ori & StrDup(79 - Len(Ori), " ")
					' Rotation rows are weighted by days over 5. For example, 2 employees at 3
					' days for 12 months give 2*1*(3/5) = 1.2000.
					Mekper(I) = EekperAp(I, oep) * ((I + 1) / 12) * ((oep + 1) / 5)
					Ori = Ori & StrDup(16 - Len(Format(Mekper(I), "###0.0000")), " ") & Format(Mekper(I), "###0.0000")
					Prt.PutLine(Ori & "2    ", "")
					MTot = MTot + Mekper(I)
				End If
			Next oep
		Next I
		'************         5η Γραμμή
		For I = 0 To 11
			If EelefAp(I) <> 0 Then
				Ori = "Ελευθεροι επαγγελματίες        "
				Ori = Ori & StrDup(11 - Len(CStr(EelefAp(I))), " ") & EelefAp(I) & " "
				Ori = Ori & StrDup(17 - Len(CStr(I + 1)), " ") & I + 1 & " "
				Ori = Ori & EelefAp(I) & "*" & I + 1 & "/12"
				Ori = Ori & StrDup(79 - Len(Ori), " ")
				Melef(I) = EelefAp(I) * (I + 1) / 12
				Ori = Ori & StrDup(16 - Len(Format(Melef(I), "###0.0000")), " ") & Format(Melef(I), "###0.0000")
				Prt.PutLine(Ori & "2    ", "")
				MTot = MTot + Melef(I)
			End If
		Next I
		Prt.PutLine(StrDup(96, " ") & "2^   ", "")
		' The grand total is right-aligned to end at column 95.
		Ori = StrDup(95 - Len(Format(MTot, "###0.0000")), " ") & Format(MTot, "###0.0000")
		Prt.PutLine(Ori & "2    ", "")
	End Sub
	
    Private Sub PutOneErg(ByRef OypalOrom As Byte, ByRef EelefAp() As Short, ByRef Omon As Byte, ByRef Ofull As Byte, ByRef EepoxAp() As Short, ByRef EplhrAp() As Short, ByRef Oplhres As Byte, ByRef Ohours As Integer, ByRef EmerAp(,) As Short, ByRef Oweek As Byte, ByRef EekperAp(,) As Short, ByRef Omonth As Byte, ByRef Oepox As Byte)
        ' The checks run in order: category 3 first, then full-time with the seasonal flag
        ' choosing the table, then part-time by hours, and otherwise rotation by week days. A zero
        ' hours or days value is counted as 1.
        If OypalOrom = 3 Then
            EelefAp(Omon - 1) = EelefAp(Omon - 1) + 1
        ElseIf Ofull = 1 And Oplhres = 1 Then
            If Oepox = 1 Then
                EepoxAp(Omon - 1) = EepoxAp(Omon - 1) + 1
            Else
                EplhrAp(Omon - 1) = EplhrAp(Omon - 1) + 1
            End If
        ElseIf Oplhres = 0 Then
            If Ohours = 0 Then Ohours = 1
            EmerAp(Omon - 1, Ohours - 1) = EmerAp(Omon - 1, Ohours - 1) + 1
        Else
            If Oweek = 0 Then Oweek = 1
            EekperAp(Omon - 1, Oweek - 1) = EekperAp(Omon - 1, Oweek - 1) + 1
        End If
        ' These arguments are passed by reference, so the caller's month count and last month are
        ' cleared for the next run.
        Omon = 0
        Omonth = 0
    End Sub
	
	Private Sub GetValues(ByRef Oerg As String, ByRef Ofull As Byte, ByRef Oplhres As Byte, ByRef Oweek As Byte, ByRef Ohours As Integer, ByRef Oepox As Byte, ByRef OypalOrom As Byte, ByRef Omonth As Byte)
		
		Oerg = RstRslt.Fields(0).Value
		Ofull = RstRslt.Fields(2).Value
		Oplhres = RstRslt.Fields(3).Value
		Oweek = RstRslt.Fields(4).Value
		' Applies the same hours choice and minus-8 adjustment as the comparison in CalcApasx.
		Ohours = IIf(RstRslt.Fields("Ihours").Value <> 0, RstRslt.Fields("Ihours").Value, RstRslt.Fields("Ehours").Value)
		If Ohours > 8 Then Ohours = Ohours - 8
		Oepox = RstRslt.Fields(5).Value
		OypalOrom = RstRslt.Fields(6).Value
		Omonth = RstRslt.Fields(1).Value
		
	End Sub
End Class
