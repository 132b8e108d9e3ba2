' Handles a form's events for one record held in Kin: building a per-day schedule for a dialog,
' looking up code fields, and recalculating when date or day fields change. The button handler
' fills a working grid Wores from the weekday defaults in Kin.Iores. For months from September
' 2019 on, it pads the grid to whole Monday-first weeks and shows OikHmer, then copies Whmer and
' the grid back into Kin. The Leave handlers act only when the field differs from the value stored
' in Kin. On a change they either query a row through a parameterized ADODB command and clear
' dependent fields, or run LoadFrmToKin, the Calc routines and LoadKinToFrm in that order.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports Microsoft.Office.Interop
Partial Public Class OikDt
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' m counts the grid slots before day 1 in its Monday-first week. If the 1st is a Wednesday,
	''' Weekday gives 3 and m = 2, so Wores(0) and Wores(1) hold Monday and Tuesday and day n sits
	''' at Wores(n - 1 + m).
	''' </summary>
	Private Sub OresBut_Click(eventSender As System.Object, eventArgs As System.EventArgs) Handles OresBut.Click
		Dim s As Byte
		Dim m As Short
		Dim i As Short
		Dim d As Date
		Dim MasDat(1) As Date
        ' All three codes must be filled, otherwise the click does nothing.
        If Trim(Pcode.Text) = "" Or Trim(Jcode.Text) = "" Or Trim(Ecode.Text) = "" Then
            Exit Sub
        End If
        ' The table counts as new only when every one of the 31 Xores pairs is blank; then all 42
        ' grid slots (six weeks of seven) are cleared.
        WallNew = True
		m = 0
		For i = 0 To 30
			If Trim(Kin.Xores(i, 0)) & Trim(Kin.Xores(i, 1)) <> "" Then
				WallNew = False
				Exit For
			End If
		Next i
		If WallNew Then
			For i = 0 To 41
				Wores(i, 0) = ""
				Wores(i, 1) = ""
			Next i
		End If
        '+++++ find iWeek              
        If Kin.Ketos = 2019 And Kin.Kmonth >= 9 Or Kin.Ketos >= 2020 Then
            d = "1/" & Kin.Kmonth & "/" & Kin.Ketos
            If Weekday(d, FirstDayOfWeek.Monday) <> 1 Then
                m = Weekday(d, FirstDayOfWeek.Monday) - 1
                ' Steps back m + 1 days so the loop's first increment lands on the Monday of the
                ' first week.
                d = System.DateTime.FromOADate(d.ToOADate - m - 1)
                For i = 1 To m
                    d = System.DateTime.FromOADate(d.ToOADate + 1)
                    ' A slot is filled only when both entries of that weekday's Iores pair are
                    ' non-blank; otherwise it keeps whatever it already held.
                    If Trim(Kin.Iores(Weekday(d, FirstDayOfWeek.Monday) - 1, 0)) <> "" And Trim(Kin.Iores(Weekday(d, FirstDayOfWeek.Monday) - 1, 1)) <> "" Then
                        Wores(i - 1, 0) = Kin.Iores(Weekday(d, FirstDayOfWeek.Monday) - 1, 0)
                        Wores(i - 1, 1) = Kin.Iores(Weekday(d, FirstDayOfWeek.Monday) - 1, 1)
                    End If
                Next i
            End If
        End If
        '+++++ find iWeek  (End)            
        '+++++ find days-off              
        If WallNew Then 'New table
            ' One character per day, all '0'; days found inside a range are set to '1' by
            ' position.
            Kin.Xhmer = New String("0", 31)
            For i = 1 To GetMaxMonthDay(Kin.Ketos, Kin.Kmonth)
                d = CStr(i) & "/" & Kin.Kmonth & "/" & Kin.Ketos
                If Trim(Kin.Iores(Weekday(d, FirstDayOfWeek.Monday) - 1, 0)) <> "" And Trim(Kin.Iores(Weekday(d, FirstDayOfWeek.Monday) - 1, 1)) <> "" Then
                    ' Only the first of the ten Iproslipsi/Iapoxorisi pairs with any value is
                    ' used, because of the Exit For. A missing start defaults to the 1st and a
                    ' missing end to the last day of the month in Omonth/Oetos.
                    For s = 0 To 9 'Standards slipsi kai apoxorisi
                        If Trim(Kin.Iproslipsi(s)) & Trim(Kin.Iapoxorisi(s)) <> "" Then
                            MasDat(0) = "01/" & Omonth.Text & "/" & Oetos.Text
                            MasDat(1) = GetMaxMonthDay(Val(Oetos.Text), Val(Omonth.Text)) & "/" & Omonth.Text & "/" & Oetos.Text
                            If Trim(Kin.Iproslipsi(s)) <> "" Then
                                ' Stored as yyyyMMdd and rebuilt day first, so "20200315" becomes
                                ' "15/03/2020".
                                MasDat(0) = VB.Mid(Kin.Iproslipsi(s), 7, 2) & "/" & VB.Mid(Kin.Iproslipsi(s), 5, 2) & "/" & VB.Mid(Kin.Iproslipsi(s), 1, 4)
                            End If
                            If Trim(Kin.Iapoxorisi(s)) <> "" Then
                                MasDat(1) = VB.Mid(Kin.Iapoxorisi(s), 7, 2) & "/" & VB.Mid(Kin.Iapoxorisi(s), 5, 2) & "/" & VB.Mid(Kin.Iapoxorisi(s), 1, 4)
                            End If
                            ' Both range ends are inclusive.
                            If d >= MasDat(0) And d <= MasDat(1) Then
                                Mid(Kin.Xhmer, i, 1) = "1" 'standar day-off
                            End If
                            ' The day's hours are copied whether or not it fell in the range. Days
                            ' whose weekday has a blank Iores pair, or months where no pair has a
                            ' value, keep blank Xores and a '0' mark.
                            Kin.Xores(i - 1, 0) = Kin.Iores(Weekday(d, FirstDayOfWeek.Monday) - 1, 0)
                            Kin.Xores(i - 1, 1) = Kin.Iores(Weekday(d, FirstDayOfWeek.Monday) - 1, 1)
                            Exit For
                        End If
                    Next s 'Standards slipsi kai apoxorisi
                End If
            Next i
        End If
		'Find days-off   (End)               
		'++++  Rest of month              
        If Kin.Ketos = 2019 And Kin.Kmonth >= 9 Or Kin.Ketos >= 2020 Then
            If Kin.Kmonth < 12 Then
                ' Last day of the month, taken as the 1st of the next month minus one; December
                ' rolls over to 1 January of the next year.
                d = System.DateTime.FromOADate(CDate("1/" & Kin.Kmonth + 1 & "/" & Kin.Ketos).ToOADate - 1)
            Else
                d = System.DateTime.FromOADate(CDate("1/" & "1/" & Kin.Ketos + 1).ToOADate - 1)
            End If
            ' Fills the slots after the last day up to Sunday. In a 30-day month ending on a
            ' Thursday (weekday 4) with m = 2, i runs from 33 to 35 and fills Wores(32) to
            ' Wores(34).
            For i = GetMaxMonthDay(Kin.Ketos, Kin.Kmonth) + m + 1 To GetMaxMonthDay(Kin.Ketos, Kin.Kmonth) + m + 7 - Weekday(d, FirstDayOfWeek.Monday)
                d = System.DateTime.FromOADate(d.ToOADate + 1)
                If Trim(Kin.Iores(Weekday(d, FirstDayOfWeek.Monday) - 1, 0)) <> "" And Trim(Kin.Iores(Weekday(d, FirstDayOfWeek.Monday) - 1, 1)) <> "" Then
                    Wores(i - 1, 0) = Kin.Iores(Weekday(d, FirstDayOfWeek.Monday) - 1, 0)
                    Wores(i - 1, 1) = Kin.Iores(Weekday(d, FirstDayOfWeek.Monday) - 1, 1)
                Else
                    ' Unlike the leading slots, trailing slots for blank weekdays are cleared
                    ' explicitly.
                    Wores(i - 1, 0) = ""
                    Wores(i - 1, 1) = ""
                End If
            Next i
        End If
		'Rest of month (End)         
		Whmer = Kin.Xhmer
		For i = 0 To GetMaxMonthDay(Kin.Ketos, Kin.Kmonth) - 1
            'Fix Wproslipsi and Wapoxorisi          
            If i <= 9 Then
                Wproslipsi(i) = Kin.Iproslipsi(i)
                Wapoxorisi(i) = Kin.Iapoxorisi(i)
            End If

            Wores(i + m, 0) = Kin.Xores(i, 0)
            Wores(i + m, 1) = Kin.Xores(i, 1)
        Next i
        ' Without the dialog, the write-back below still runs and stores the same values.
        If Kin.Ketos = 2019 And Kin.Kmonth >= 9 Or Kin.Ketos >= 2020 Then
            OikHmer.ShowDialog()
        End If
        Kin.Xhmer = Whmer
		' The bounds come from Oetos/Omonth while the fill used Kin.Ketos/Kmonth; both must name
		' the same month for the indexes to line up.
		For i = 0 To GetMaxMonthDay(Val(Oetos.Text), Val(Omonth.Text)) - 1
			Kin.Xores(i, 0) = Wores(i + m, 0)
			Kin.Xores(i, 1) = Wores(i + m, 1)
		Next i
	End Sub
	
	''' <summary>
	''' Zeroes the record and then reloads the form from it, so the controls show the cleared
	''' record.
	''' </summary>
	Private Sub ClrAll()
		Ergasia(19) = 0
		OikTab.SelectedIndex = 0
		Ecode.Focus()
		Ecode.Text = ""
		Eepon.Text = ""
		Eonoma.Text = ""
		EonomPat.Text = ""
		Kin.Ecode = ""
		ZeroKinRec(Kin, True)
		LoadKinToFrm()
	End Sub
	
	
	''' <summary>
	''' Runs only when the code changed. The message for a zero Coikodom does not stop the clearing.
	''' Project and job codes are cleared because the project lookup is keyed by Ccode.
	''' </summary>
	Private Sub Ccode_Leave(eventSender As System.Object, eventArgs As System.EventArgs) Handles Ccode.Leave
		If Ccode.Text <> Kin.Ccode Then
			LoadFrmComp(Me, Ccode.Text, Cepon.Text)
			If GlComp.Coikodom = 0 Then
				ErrMess(36, "", "", 0)
			End If
			Pcode.Text = ""
			Pper.Text = ""
			Kin.Pcode = ""
			Jcode.Text = ""
			Jper.Text = ""
			Kin.Jcode = ""
			ClrAll()
		End If
	End Sub
	
	''' <summary>
	''' Exits early if the shared recordset is missing or the code is unchanged. An unknown code is
	''' blanked rather than kept, and the recordset is closed on both the found and the not-found
	''' paths.
	''' </summary>
	Private Sub Pcode_Leave(eventSender As System.Object, eventArgs As System.EventArgs) Handles Pcode.Leave
		If IsNothing(AdoRslt) Then Exit Sub
		If Pcode.Text = Trim(Kin.Pcode) Then Exit Sub
		Ergasia(19) = 0
		If Pcode.Text <> "" Then
			Dim Cmd As New ADODB.Command
			Cmd.ActiveConnection = MisCon
			Cmd.CommandText = "Select Pper,Pika From Project Where Ccode=? And Pcode=?"
			Cmd.Parameters.Append(Cmd.CreateParameter("Ccode", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, 255, Ccode.Text))
			Cmd.Parameters.Append(Cmd.CreateParameter("Pcode", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, 255, Pcode.Text))
			AdoRslt.Open(Cmd, , ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
			If AdoRslt.RecordCount() > 0 Then
				Pper.Text = AdoRslt.Fields(0).Value
				Pika = AdoRslt.Fields(1).Value
				LoadResSet()
			Else
				Pcode.Text = ""
				Pper.Text = ""
				Kin.Pcode = ""
				Pika = ""
			End If
			AdoRslt.Close()
		Else
			Pper.Text = ""
			Kin.Pcode = ""
			Pika = ""
		End If
		FixLocks()
	End Sub
	
	''' <summary>
	''' Same flow as the project lookup, but keyed by Jcode alone and setting only Jper.
	''' </summary>
	Private Sub Jcode_Leave(eventSender As System.Object, eventArgs As System.EventArgs) Handles Jcode.Leave
		If IsNothing(AdoRslt) Then Exit Sub
		If Jcode.Text = Trim(Kin.Jcode) Then Exit Sub
		Ergasia(19) = 0
		If Jcode.Text <> "" Then
			Dim Cmd As New ADODB.Command
			Cmd.ActiveConnection = MisCon
			Cmd.CommandText = "Select Jper From Jobs Where Jcode=?"
			Cmd.Parameters.Append(Cmd.CreateParameter("Jcode", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, 255, Jcode.Text))
			AdoRslt.Open(Cmd, , ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
			If AdoRslt.RecordCount() > 0 Then
				Jper.Text = AdoRslt.Fields(0).Value
				LoadResSet()
			Else
				Jcode.Text = ""
				Jper.Text = ""
				Kin.Jcode = ""
			End If
			AdoRslt.Close()
		Else
			Jper.Text = ""
			Kin.Jcode = ""
		End If
		FixLocks()
	End Sub
	
	Private Sub Ecode_Leave(eventSender As System.Object, eventArgs As System.EventArgs) Handles Ecode.Leave
		' Resume Next makes any runtime error skip to the next statement, for example closing
		' RstRslt when it is not open.
		On Error GoTo L0
        If Ecode.Text <> Trim(Kin.Ecode) Then
            Ergasia(19) = 0
            If Ecode.Text <> "" Then
                RstRslt.Close()
                Dim Cmd As New ADODB.Command
                Cmd.ActiveConnection = MisCon
                Cmd.CommandText = "Select * From Ergaz Where Ccode=? And Ecode=?"
                Cmd.Parameters.Append(Cmd.CreateParameter("Ccode", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, 255, Ccode.Text))
                Cmd.Parameters.Append(Cmd.CreateParameter("Ecode", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, 255, Ecode.Text))
                RstRslt.Open(Cmd, , ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
                If RstRslt.RecordCount() > 0 Then
                    ' Fields are read by position from Select *, so their indexes depend on the
                    ' Ergaz column order. Only a value of exactly 1 is accepted.
                    If RstRslt.Fields(37).Value <> 1 Then ' 0=dead
                        ErrMess(38, "", "", 0)
                        ClrErg()
                    Else
                        Eepon.Text = RstRslt.Fields(2).Value
                        Eonoma.Text = RstRslt.Fields(3).Value
                        EonomPat.Text = RstRslt.Fields(5).Value
                        LoadResSet()
                    End If
                Else
                    ClrErg()
                End If
            Else
                ClrErg()
            End If
            FixLocks()
        End If
        On Error GoTo 0
        Exit Sub
L0:
        Resume Next
	End Sub
	''' <summary>
	''' FixLocks runs after ClrAll so the locks reflect the emptied record.
	''' </summary>
	Private Sub ClrErg()
		ClrAll()
		FixLocks()
		Ecode.Focus()
	End Sub
	
	Private Sub Odiast_Enter(eventSender As Object, eventArgs As EventArgs) Handles Odiast.Enter
		Dim ind As Short = Odiast.GetIndex(eventSender)
		' Selects the whole text on entry so typing replaces it.
		Odiast(ind).SelectionStart = 0
		Odiast(ind).SelectionLength = Odiast(ind).MaxLength
	End Sub
	Private Sub Odiast_Leave(eventSender As Object, eventArgs As EventArgs) Handles Odiast.Leave
		Dim i As Short = Odiast.GetIndex(eventSender)
		Dim DtS As String = Trim(Odiast(i).Text)
		If DtS <> "" And Not FixDate(DtS) Then DtS = ""
		' Characters 4-5 of the day-first string must equal the shown month, so a date in another
		' month is blanked.
		If Val(VB.Mid(DtS, 4, 2)) <> Val(Omonth.Text) Then DtS = ""
		Odiast(i).Text = DtS
		Dim dt As Date
		If Odiast(i).Text <> "" Then dt = Date.Parse(Odiast(i).Text)
        ' Kin.Odiast holds ddMMyyyy; recalculation runs only when the value actually changed,
        ' including a change to blank.
        If (Odiast(i).Text <> "" And dt.ToString("ddMMyyyy") <> Kin.Odiast(i)) Or (Odiast(i).Text = "" And Kin.Odiast(i) <> "") Then
            ' A failed check blanks the field before LoadFrmToKin, so Kin receives the empty
            ' value.
            If Not CheckDiast() Then Odiast(i).Text = ""
            LoadFrmToKin()
            CalcOikHmerol(Kin)
            ' Both AsthPos and AsthDt are reset before CheckAsth runs for slots 1 and 3.
            AsthPos(0) = -1
            AsthPos(1) = -1
            AsthDt(0) = 0
            AsthDt(1) = 0
            CheckAsth(1)
            CheckAsth(3)
            CalcHmAsf(Kin)
            CalcMis(Kin, 1, False, True, True)
            LoadKinToFrm()
        End If
    End Sub
	
	Private Sub Odays_Enter(eventSender As System.Object, eventArgs As System.EventArgs) Handles Odays.Enter
		Odays.SelectionStart = 0
		Odays.SelectionLength = Odays.MaxLength
	End Sub
	Private Sub Odays_Leave(eventSender As System.Object, eventArgs As System.EventArgs) Handles Odays.Leave
		' The field is normalised first so the Val comparison sees the cleaned number.
		FixNumTxt(Odays, 0, False)
		If Val(Odays.Text) <> Kin.Odays Then
			LoadFrmToKin()
			CalcMis(Kin, 1, False, True, True)
			LoadKinToFrm()
		End If
	End Sub
	
	Private Sub OasthDt_Enter(eventSender As Object, eventArgs As EventArgs) Handles OasthDt.Enter
		Dim ind As Short = OasthDt.GetIndex(eventSender)
		OasthDt(ind).SelectionStart = 0
		OasthDt(ind).SelectionLength = OasthDt(ind).MaxLength
	End Sub
	Private Sub OasthDt_Leave(eventSender As Object, eventArgs As EventArgs) Handles OasthDt.Leave
		Dim Indx As Short = OasthDt.GetIndex(eventSender)
		Dim DtS As String = Trim(OasthDt(Indx).Text)
		If DtS <> "" And Not FixDate(DtS) Then DtS = ""
		OasthDt(Indx).Text = DtS

		' Fields 0 and 1 compare with KasthDt(0) and (1), and fields 2 and 3 with KasthDt(6) and
		' (7), using ddMMyyyy cut from a dd/MM/yyyy text.
		If ((Indx = 0) Or (Indx = 1)) And (Mid(OasthDt(Indx).Text, 1, 2) & Mid(OasthDt(Indx).Text, 4, 2) & Mid(OasthDt(Indx).Text, 7, 4) <> Kin.KasthDt(Indx)) Or
			((Indx = 2) Or (Indx = 3)) And (Mid(OasthDt(Indx).Text, 1, 2) & Mid(OasthDt(Indx).Text, 4, 2) & Mid(OasthDt(Indx).Text, 7, 4) <> Kin.KasthDt(Indx + 4)) Then

			LoadFrmToKin()
			' The same mapping applies here; field 2, for instance, recalculates KasthDt slot 6
			' and then checks slot 3.
			CalcHmAsth(Kin, If(Indx <= 1, Indx, Indx + 4), True)
			CheckAsth(If(Indx = 0 Or Indx = 2, Indx + 1, Indx))
			CalcHmAsf(Kin)
            CalcMis(Kin, 1, False, True, True)
            LoadKinToFrm()
        End If
    End Sub
	
End Class
