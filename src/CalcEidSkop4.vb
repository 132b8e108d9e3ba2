' Computes per-employee adjustment rows for a fixed period (Ketos 2020, Kmonth 4) over a range of
' company codes and writes them as rows with Kapod 9 or 10. The form takes a from/to code pair,
' checked against Company, and an optional 10-character mask; a key-driven search popup can fill
' the range fields. UpdBut_Click calls EnhmDiast, which first deletes earlier Kapod 9/10/11 rows
' in the range. It then walks the active companies and their qualifying Ergaz rows and hands each
' row to CalcKins. CalcKins rebuilds the month record, subtracts the stored record in CalcDiff
' where one exists, and passes the result to UpdKins, which shifts Kapod by 9 and writes it.
#Region "Imports"
Imports ADODB
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
#End Region
Public Class CalcEidSkop4
    ''' <summary>
    ''' KeyPr holds the last key code seen by the KeyDown handler (0 after navigation keys);
    ''' Activated reads it to tell a return from the F3 search popup from a first activation. FldCnt
    ''' is filled by CountCtrls at load and passed to the Lbmodule navigation calls.
    ''' </summary>
    Private KeyPr, FldCnt As Short

    ''' <summary>
    ''' Only the mask field (index 2) selects its whole text on entry, so typing replaces the
    ''' asterisk padding rather than inserting into it.
    ''' </summary>
    Private Sub Ccode_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ccode.Enter
Dim Index As Short = Ccode.GetIndex(eventSender)
        If Index = 2 Then
            Ccode(2).SelectionStart = 0
            Ccode(2).SelectionLength = Ccode(2).MaxLength
        End If
    End Sub
	
	''' <summary>
	''' Indexes 0 and 1 are the from/to company codes, each resolved to its Cepon; index 2 is the
	''' mask, trimmed and padded with '*' to 10 characters, so "AB" becomes "AB********".
	''' </summary>
	Private Sub Ccode_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ccode.Leave
Dim Index As Short = Ccode.GetIndex(eventSender)
Dim Rstx As New ADODB.Recordset
		
		Select Case Index
			Case 0, 1
				If Trim(Ccode(Index).Text) = "" Then
					Cepon(Index).Text = ""
				Else
                    ' Single quotes are doubled so a code containing an apostrophe stays inside
                    ' the SQL literal.
                    Rstx.Open("Select Cepon From Company Where Ccode='" & Replace(Trim(Ccode(Index).Text), "'", "''") & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
                    If Rstx.RecordCount > 0 Then
                        Cepon(Index).Text = Rstx.Fields(0).Value
                    Else
                        ' A code with no Company row is cleared together with its Cepon, so only
                        ' known codes or blanks remain in the range fields.
                        Ccode(Index).Text = ""
                        Cepon(Index).Text = ""
                    End If
                    Rstx.Close()
				End If
			Case 2
				Ccode(2).Text = Trim(Ccode(2).Text)
				Ccode(2).Text = Ccode(2).Text & StrDup(10 - Len(Ccode(2).Text), "*")
		End Select
		Rstx = Nothing
	End Sub
	
    Private Sub ExitBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ExitBut.Click
        Me.Close()
    End Sub
	
	Private Sub CalcEidSkop4_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        CompSel = True
    End Sub
	''' <summary>
	''' Escape closes the form through here, which raises the same FormClosing handler as ExitBut.
	''' </summary>
	Private Sub Exodos()
        Me.Close()
    End Sub
	
	Private Sub Find_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Find.Click
' The index comes from the fifth character of the button's name, so "Find1" targets Ccode(1); the
' name must follow that pattern or CShort fails.
Dim Ind As Short = CShort(Mid(eventSender.name, 5, 1))
		
        Ccode(Ind).Focus()
        ' Focusing the code field first matters because the F3 branch of KeyDown only opens the
        ' search when the active control is Ccode 0 or 1.
        CalcEidSkop4_KeyDown(Me, New System.Windows.Forms.KeyEventArgs(System.Windows.Forms.Keys.F3))

	End Sub
	
    Private Sub CalcEidSkop4_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
        If WindowState = System.Windows.Forms.FormWindowState.Minimized Then
            Exit Sub
        End If
        ' KeyPr still equals F3 when the form is reactivated after the search popup, so the shared
        ' Gcode(0) is copied into the code field that was active and validated through
        ' Ccode_Leave.
        If KeyPr = System.Windows.Forms.Keys.F3 Then
            If Strings.Left(Me.ActiveControl.Name, 5) = "Ccode" Then
                Dim Ind As Short = Ccode.GetIndex(Me.ActiveControl)
                If Trim(Gcode(0)) <> "" Then
                    Ccode(Ind).Text = Trim(Gcode(0))
                    Ccode_Leave(Ccode(Ind), New System.EventArgs())
                End If
                ' Focus then moves forward: from the "from" code to the "to" code, and from the
                ' "to" code to the mask.
                If Ind = 0 Then
                    Ccode(1).Focus()
                Else
                    Ccode(2).Focus()
                End If
            End If
        End If
        ' KeyPr is 0 after load and after navigation keys, so activation then puts focus on the
        ' first code field.
        If KeyPr = 0 Then
            Ccode(0).Focus()
        End If
    End Sub

    Private Sub ForAll_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Clicking any control that is neither a Button nor named with a "Find" prefix activates
        ' the form.
        If Strings.Left(sender.Name, 4) <> "Find" And Not TypeOf (sender) Is Button Then Me.Activate()
    End Sub

    Private Sub Frm_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Click
        Me.Activate()
    End Sub

    Private Sub CalcEidSkop4_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' GetNextControl walks all controls in tab order, including nested ones, so every control
        ' gets the ForAll_Click handler.
        Dim listaControls As List(Of Control) = New List(Of Control)()
        Dim CCTRL As Control = Me.GetNextControl(Me, True)
        listaControls.Add(CCTRL)
        While CCTRL IsNot Nothing
            CCTRL = Me.GetNextControl(CCTRL, True)
            If CCTRL IsNot Nothing Then listaControls.Add(CCTRL)
        End While

        For Each ctl As Control In listaControls
            AddHandler ctl.Click, AddressOf Me.ForAll_Click
        Next

        Me.Top = VB6.TwipsToPixelsY(150)
        Me.Left = VB6.TwipsToPixelsX(160)
        KeyPr = 0
        ' CompSel is set False while this form is open and set back to True in FormClosing.
        CompSel = False
        FixColors(Me)
        CountCtrls(Me, FldCnt)

        Warn.BackColor = System.Drawing.ColorTranslator.FromHtml("&H80FFFF")
        ' The mask starts as all asterisks, the value EnhmDiast treats as "no mask filter".
        Ccode(2).Text = StrDup(Ccode(2).MaxLength, "*")
        ' A non-empty Scomp preselects one company as both ends of the range, validated through
        ' Ccode_Leave.
        If Scomp <> "" Then
            Ccode(0).Text = Scomp
            Ccode_Leave(Ccode(0), New System.EventArgs())
            Ccode(1).Text = Scomp
            Ccode_Leave(Ccode(1), New System.EventArgs())
        End If
    End Sub

    Private Sub CalcEidSkop4_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim KeyCode As Short = CShort(eventArgs.KeyCode)
        ' KeyData divided by &H10000 keeps only the modifier bits, so any key pressed with Shift,
        ' Ctrl or Alt skips the Select below.
        Dim Shift As Short = CShort(eventArgs.KeyData \ &H10000)
        If Shift = 0 Then
            Select Case KeyCode
                ' Return and Down both move forward through Lbmodule.KeyDown, Up moves back
                ' through Lbmodule.KeyUp, all bounded by FldCnt.
                Case System.Windows.Forms.Keys.Return
                    eventArgs.Handled = True
                    Lbmodule.KeyDown(Me, FldCnt, Me.ActiveControl.TabIndex, True)
                    ' Zeroing KeyCode after navigation stores 0 in KeyPr, which clears any pending
                    ' F3 state.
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
                    ' The search opens as an MDI child of Main only from the two company code
                    ' fields, not from the mask.
                    If Strings.Left(Me.ActiveControl.Name, 5) = "Ccode" AndAlso Ccode.GetIndex(Me.ActiveControl) <= 1 Then
                        LbCompSrch.MdiParent = Main
                        LbCompSrch.Show()
                    End If
            End Select
        End If
        ' Every key, including F3 and Escape, updates KeyPr, so any unmodified key other than F3
        ' leaves Activated without the search-return behavior.
        KeyPr = KeyCode
    End Sub
	
    ''' <summary>
    ''' Runs the whole batch: deletes previous results in the range, then calls CalcKins for each
    ''' qualifying employee of each active company, advancing Probar once per company.
    ''' </summary>
    Public Sub EnhmDiast()
        Dim RsltKin As New ADODB.Recordset
        Dim Rslt1 As New ADODB.Recordset
        Dim Rslt(1) As ADODB.Recordset
        Dim Sqlstr As String
        Dim Ccodice(2) As String
        ' Any runtime error jumps to Errexec, which shows the error text and closes whichever
        ' recordsets are still open.
        On Error GoTo Errexec

        ' Rslt(0) and Rslt(1) are the same objects as RsltKin and Rslt1, so Rslt1 passed to
        ' CalcKins is the Ergaz cursor currently being walked.
        Rslt = {RsltKin, Rslt1}
        Dim ExitSub As Boolean = False

        Ccodice(0) = Ccode(0).Text
        Ccodice(1) = Ccode(1).Text
        Ccodice(2) = Ccode(2).Text
        ' FixOria receives the raw field texts with width 10 before the quotes are doubled for
        ' SQL.
        FixOria(Ccodice(0), Ccodice(1), Ccodice(2), 10)
        For I As Integer = 0 To 2
            Ccodice(I) = Replace(Ccodice(I), "'", "''")
        Next I

        ' The three deletes clear Kapod/Iapod/AapodType 9, 10 and 11 rows for the range; UpdKins
        ' writes Kapod 0+9 and 1+9, so a rerun removes its own earlier output before writing
        ' again.
        Sqlstr = "Delete From Kins Where Ketos=2020 And Kmonth=4 And Kapod In (9,10,11) And Ccode>='" & Ccodice(0) & "' And Ccode<='" & Ccodice(1) & "'"
        ' The Like clause is added only when the mask differs from ten asterisks; the untouched
        ' mask means the full from/to range.
        If Ccode(2).Text <> StrDup(10, "*") Then
            Sqlstr = Sqlstr & " And Ccode Like '" & Ccodice(2) & "'"
        End If
        MisCon.Execute(Sqlstr, , ADODB.CommandTypeEnum.adCmdText)
        Sqlstr = "Delete From KinsIst Where Ietos=2020 And Imonth=4 And Iapod In (9,10,11) And Ccode>='" & Ccodice(0) & "' And Ccode<='" & Ccodice(1) & "'"
        If Ccode(2).Text <> StrDup(10, "*") Then
            Sqlstr = Sqlstr & " And Ccode Like '" & Ccodice(2) & "'"
        End If
        MisCon.Execute(Sqlstr, , ADODB.CommandTypeEnum.adCmdText)
        Sqlstr = "Delete From KinsApd Where Aetos=2020  And Amonth=4 And AapodType In (9,10,11) And Ccode>='" & Ccodice(0) & "' And Ccode<='" & Ccodice(1) & "'"
        If Ccode(2).Text <> StrDup(10, "*") Then
            Sqlstr = Sqlstr & " And Ccode Like '" & Ccodice(2) & "'"
        End If
        MisCon.Execute(Sqlstr, , ADODB.CommandTypeEnum.adCmdText)
        KeyPr = 0

        ' Only companies with Cactive=1 in the same range and mask are processed, in Ccode order.
        Sqlstr = "Select Ccode From Company Where Cactive=1 And Ccode>='" & Ccodice(0) & "' And Ccode<='" & Ccodice(1) & "'"
        If Ccode(2).Text <> StrDup(10, "*") Then
            Sqlstr = Sqlstr & " And Ccode Like '" & Ccodice(2) & "'"
        End If
        Sqlstr = Sqlstr & "Order By Ccode"

        ' A static cursor keeps RecordCount valid for the progress bar.
        Rslt(0).Open(Sqlstr, MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
        If Rslt(0).RecordCount > 0 Then
            Probar.Minimum = 0
            ' The bar's range is the company count, so Probar.Value reaches Maximum after the last
            ' company.
            Probar.Maximum = Rslt(0).RecordCount
            Probar.Value = 0
            Rslt(0).MoveFirst()
            Do
                ' LoadDtComp runs before any employee of the company is calculated.
                LoadDtComp(Rslt(0).Fields(0).Value, 2020)
                ' Employees qualify when an ErgDates row for them has a blank Dapol or one not
                ' earlier than '20200501' as a string comparison, plus the Ergaz field filters.
                Sqlstr = "Select Ergaz.* From Ergaz Where Ccode='" & Rslt(0).Fields(0).Value & "' And Eypalorom<=2 And Eoikodom=0 And Ekyliom=0 And Ecalctype<>3 And Exists (Select Dapol From ErgDates Where ErgDates.Ccode=Ergaz.Ccode And ErgDates.Ecode=Ergaz.Ecode And (Rtrim(Dapol)='' Or Dapol>='20200501')) " & _
"Order By Ccode,Ecode"
                Rslt(1).Open(Sqlstr, MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
                If Rslt(1).RecordCount > 0 Then
                    Rslt(1).MoveFirst()
                    Do
                        ' CalcKins reads Fields(0) and Fields(1) of the current Ergaz row and sets
                        ' ExitSub when CalcDiff rejects the data.
                        CalcKins(Rslt1, ExitSub)
                        ' Leaving here closes the recordsets and skips the message at the end.
                        If ExitSub Then Rslt(1).Close() : Rslt(0).Close() : Exit Sub
                        Rslt(1).MoveNext()
                    Loop Until Rslt(1).EOF
                End If
                Rslt(1).Close()
                Rslt(0).MoveNext()
                Probar.Value = Probar.Value + 1
            Loop Until Rslt(0).EOF
        End If
        Rslt(0).Close()
        Rslt(0) = Nothing
        Rslt(1) = Nothing
        ' ErrMess(27) is reached only when every company has been processed without error or
        ' abort.
        ErrMess(27, "", "", 0)
        Exit Sub
Errexec:
        MsgBox(Err.Description, vbCritical, "ΠΡΟΣΟΧΗ")
        On Error GoTo 0
        If RsltKin.State <> ADODB.ObjectStateEnum.adStateClosed Then RsltKin.Close()
        If Rslt1.State <> ADODB.ObjectStateEnum.adStateClosed Then Rslt1.Close()
    End Sub
	
	''' <summary>
	''' Builds the recalculated record for the current Ergaz row and writes either its difference
	''' against the stored Kapod 0 or 6 record, or, for a stored Kapod 6 record, the recalculated
	''' record itself; it then always recalculates the Kapod 1 record when anything was written.
	''' </summary>
	Private Sub CalcKins(ByRef Rslt1 As ADODB.Recordset, ByRef ExitSub As Boolean)
        Dim Kin, CalcKin As Kinrec
        Dim Rsltx As New ADODB.Recordset
		
		Kin.Initialize()
		CalcKin.Initialize()
        Dim AnastIstor As Boolean = False
        Dim xmin, xmay As Integer

        ' The loop runs once with I = 4, so the closing I = 4 check is true on every pass.
        For I As Integer = 4 To 4
            Kin.Ccode = Rslt1.Fields(0).Value
            Kin.Ecode = Rslt1.Fields(1).Value
            Kin.Ketos = 2020
            Kin.Kmonth = I
            Kin.Kapod = 0
            ' The stored Kapod 0 record is tried first; Ketos still 0 afterwards is treated as not
            ' found, and then the Kapod 6 record is tried.
            LoadKinKin(Kin, False, True, True, True, False, False, False, False)

            If Kin.Ketos = 0 Then
                Kin.Ccode = Rslt1.Fields(0).Value
                Kin.Ecode = Rslt1.Fields(1).Value
                Kin.Ketos = 2020
                Kin.Kmonth = I
                Kin.Kapod = 6
                LoadKinKin(Kin, False, True, True, True, False, False, False, False)
            End If

            CalcKin.Ketos = 2020
            CalcKin.Kmonth = I
            CalcKin.Kapod = 0
            
            ' A stored record is only processed when it carries at least one of the
            ' Iapenerg/Ienerg dates; otherwise nothing is written for this employee.
            If Kin.Ketos <> 0 Then
                If Trim(Kin.Iapenerg) <> "" Or Trim(Kin.Ienerg) <> "" Then
                    ' Khours 0 to 5 of the stored record are cleared before the difference, and a
                    ' record with Kprim or Kisol has those amounts zeroed and its totals
                    ' recomputed by CalcAPI and CalcMis.
                    Kin.Khours(0) = 0
                    Kin.Khours(1) = 0
                    Kin.Khours(2) = 0
                    Kin.Khours(3) = 0
                    Kin.Khours(4) = 0
                    Kin.Khours(5) = 0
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
                        CalcAPI(Kin, False, False, False)
                        CalcMis(Kin, 1, False, False, False)
                    End If

                    AnastIstor = True
                    LoadKinErg(CalcKin, Rslt1, True, False, True, False, False)
                    ' CalcKin takes the schedule fields from the stored record so both sides are
                    ' calculated on the same schedule; LoadKinOrario reloads the dependent values.
                    If CalcKin.Iorario <> Kin.Iorario Then
                        CalcKin.Iorario = Kin.Iorario
                        CalcKin.Iplhres = Kin.Iplhres
                        CalcKin.Ifull = Kin.Ifull
                        CalcKin.Iweek = Kin.Iweek
                        LoadKinOrario(CalcKin, True)
                    End If
                    ' The two dates are blanked and Iekath set to 3 only while InitMisth and
                    ' CalcMis run, then restored so UpdKins can stamp them on the A.P.D. entries.
                    CalcKin.Iapenerg = ""
                    CalcKin.Ienerg = ""
                    CalcKin.Iekath = 3
                    InitMisth(CalcKin, Rslt1, True, True, False)
                    CalcMis(CalcKin, 1, False, False, False)
                    CalcKin.Iapenerg = Kin.Iapenerg
                    CalcKin.Ienerg = Kin.Ienerg
                    ' For a stored Kapod 6 record no subtraction is made; the full recalculated
                    ' record goes to UpdKins.
                    If Kin.Kapod <> 6 Then
                        CalcDiff(Kin, CalcKin, ExitSub)
                        If ExitSub Then Exit Sub
                    Else
                        UpdKins(CalcKin)
                    End If
                End If
            Else
                ' With no stored record the dates come from LoadEnergDates for the month, and
                ' without any date nothing is calculated for this employee.
                LoadKinErg(CalcKin, Rslt1, True, False, True, False, False)
                LoadEnergDates(CalcKin.Ccode, CalcKin.Ecode, 2020, 4, CalcKin.Iapenerg, CalcKin.Ienerg, True, CalcKin.Iepan)
                If Trim(CalcKin.Iapenerg) <> "" Or Trim(CalcKin.Ienerg) <> "" Then
                    ' The schedule is taken from the Imonth=3, Iapod 0 or 6 KinsIst row when one
                    ' exists and differs.
                    Rsltx.Open("Select Iorario,Iplhres,Ifull,Iweek From KinsIst Where Ccode='" & Rslt1.Fields(0).Value & "' And Ecode='" & Rslt1.Fields(1).Value & "' And Ietos=2020 And Imonth=3 And Iapod In (0,6)", MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
                    If Rsltx.RecordCount > 0 Then
                        If CalcKin.Iorario <> Trim(Rsltx.Fields(0).Value) Then
                            CalcKin.Iorario = Rsltx.Fields(0).Value
                            CalcKin.Iplhres = Rsltx.Fields(1).Value
                            CalcKin.Ifull = Rsltx.Fields(2).Value
                            CalcKin.Iweek = Rsltx.Fields(3).Value
                            LoadKinOrario(CalcKin, True)
                        End If
                    End If
                    Rsltx.Close()

                    AnastIstor = True
                    ' Kin here has only the dates copied in, so CalcDiff subtracts an otherwise
                    ' initialized record.
                    Kin.Iapenerg = CalcKin.Iapenerg
                    Kin.Ienerg = CalcKin.Ienerg
                    CalcKin.Iapenerg = ""
                    CalcKin.Ienerg = ""
                    CalcKin.Iekath = 3
                    InitMisth(CalcKin, Rslt1, True, True, False)
                    CalcMis(CalcKin, 1, False, False, False)
                    CalcKin.Iapenerg = Kin.Iapenerg
                    CalcKin.Ienerg = Kin.Ienerg
                    CalcDiff(Kin, CalcKin, ExitSub)
                    If ExitSub Then Exit Sub
                End If
            End If

            ' The Kapod 1 record is rebuilt only when one of the branches above has run, using the
            ' stored Kapod 1 record's schedule.
            If I = 4 And AnastIstor Then
                Kin.Ccode = Rslt1.Fields(0).Value
                Kin.Ecode = Rslt1.Fields(1).Value
                Kin.Ketos = 2020
                Kin.Kmonth = 4
                Kin.Kapod = 1
                LoadKinKin(Kin, False, True, True, True, False, False, False, False)
                CalcKin.Ketos = 2020
                CalcKin.Kmonth = 4
                CalcKin.Kapod = 1
                LoadKinErg(CalcKin, Rslt1, True, False, True, False, False)
                LoadEnergDates(CalcKin.Ccode, CalcKin.Ecode, 2020, 4, CalcKin.Iapenerg, CalcKin.Ienerg, True, CalcKin.Iepan)
                If CalcKin.Iorario <> Kin.Iorario Then
                    CalcKin.Iorario = Kin.Iorario
                    CalcKin.Iplhres = Kin.Iplhres
                    CalcKin.Ifull = Kin.Ifull
                    CalcKin.Iweek = Kin.Iweek
                    LoadKinOrario(CalcKin, True)
                End If
                CalcKin.Iekath = 3
                ' xmin and xmay are only outputs of CalcDays here and are not read afterwards.
                CalcDays(CalcKin, xmin, xmay, False, False, True, True, False, True, True, True)
                CalcHmAsf(CalcKin)
                CalcMis(CalcKin, 1, False, False, False)
                ' UpdKins turns Kapod 1 into 10 before writing.
                UpdKins(CalcKin)
            End If
        Next I
        Rsltx = Nothing
    End Sub

    ''' <summary>
    ''' Subtracts the stored record from the recalculated one field by field, merges duplicate
    ''' A.P.D. packages, subtracts matching stored packages and writes the result; it sets ExitSub
    ''' and writes nothing when a package would get negative days.
    ''' </summary>
    Private Sub CalcDiff(ByRef Kin As Kinrec, ByRef CalcKin As Kinrec, ByRef ExitSub As Boolean)
        ' The stored days are reduced by KdtAsth(0) minus KdtAsth(1..5), scaled by 100; for
        ' example 2200 - 1500 - (3 - 1) * 100 gives 500. Khour uses KhrAsth the same way.
        CalcKin.Khmeres = CalcKin.Khmeres - (Kin.Khmeres) - (((Kin.KdtAsth(0) - Kin.KdtAsth(1) - Kin.KdtAsth(2) - Kin.KdtAsth(3) - Kin.KdtAsth(4) - Kin.KdtAsth(5))) * 100)
        CalcKin.Khour = CalcKin.Khour - (Kin.Khour) - (((Kin.KhrAsth(0) - Kin.KhrAsth(1) - Kin.KhrAsth(2) - Kin.KhrAsth(3) - Kin.KhrAsth(4) - Kin.KhrAsth(5))) * 100)
        CalcKin.Kdays = CShort(CalcKin.Kdays - (Kin.Kdays))
        ' Indexes 0 to 11 cover Khours, Kaxia and the two-column arrays, 0 to 4 cover KepidAxia,
        ' and all 30 cover Ksposo.
        For Mm As Integer = 0 To 29
            If Mm <= 11 Then
                CalcKin.Khours(Mm) = CalcKin.Khours(Mm) - (Kin.Khours(Mm))
                ' Khours, Kaxia, KepidAxia and KprosDoro are floored at 0, while KposAxia,
                ' KergazAx, KergodAx, Ksposo, Kmee, Kmisthos and the Kapod fields may go negative.
                If CalcKin.Khours(Mm) < 0 Then CalcKin.Khours(Mm) = 0
                CalcKin.Kaxia(Mm) = CalcKin.Kaxia(Mm) - (Kin.Kaxia(Mm))
                If CalcKin.Kaxia(Mm) < 0 Then CalcKin.Kaxia(Mm) = 0
                CalcKin.KposAxia(Mm, 0) = CalcKin.KposAxia(Mm, 0) - (Kin.KposAxia(Mm, 0))
                CalcKin.KposAxia(Mm, 1) = CalcKin.KposAxia(Mm, 1) - (Kin.KposAxia(Mm, 1))
                CalcKin.KergazAx(Mm, 0) = CalcKin.KergazAx(Mm, 0) - (Kin.KergazAx(Mm, 0))
                CalcKin.KergodAx(Mm, 0) = CalcKin.KergodAx(Mm, 0) - (Kin.KergodAx(Mm, 0))
            End If
            If Mm <= 4 Then
                CalcKin.KepidAxia(Mm) = CalcKin.KepidAxia(Mm) - (Kin.KepidAxia(Mm))
                If CalcKin.KepidAxia(Mm) < 0 Then CalcKin.KepidAxia(Mm) = 0
            End If
            ' Both stored Ksposo columns are subtracted from column 0 of the result; column 1 of
            ' the result is left unchanged.
            CalcKin.Ksposo(Mm, 0) = CalcKin.Ksposo(Mm, 0) - (Kin.Ksposo(Mm, 0)) - (Kin.Ksposo(Mm, 1))
        Next Mm
        CalcKin.KepidAx = CalcKin.KepidAx - (Kin.KepidAx)
        ' The stored Kaxia3 and Kepidoma are subtracted from Kmisthos along with the stored
        ' Kmisthos.
        CalcKin.Kmisthos = CalcKin.Kmisthos - (Kin.Kmisthos) - Kin.Kaxia3 - (Kin.Kepidoma)
        CalcKin.KprosDoro = CalcKin.KprosDoro - (Kin.KprosDoro)
        If CalcKin.KprosDoro < 0 Then CalcKin.KprosDoro = 0
        CalcKin.Kmee(0) = CalcKin.Kmee(0) - (Kin.Kmee(0))
        CalcKin.Kmee(1) = CalcKin.Kmee(1) - (Kin.Kmee(1))
        CalcKin.KapodTakt = CalcKin.KapodTakt - (Kin.KapodTakt)
        CalcKin.KapodEk = CalcKin.KapodEk - (Kin.KapodEk)
        'ΜΗΔΕΝΙΖΩ ΕΕΕ
        CalcKin.Keee = 0
        ' Kfmy is cleared along with Keee instead of being differenced.
        CalcKin.Kfmy(0) = 0
        CalcKin.Kfmy(1) = 0
        'ΜΗΔΕΝΙΖΩ ΤΑ Α.Π. ΠΟΥ ΕΙΜΑΙ ΚΑΤΑΧΩΡΗΜΕΝΑ ΚΑΙ ΕΧΕΙΝΑΙ ΔΙΑΚΟΠΕΙ Η ΑΠΑΣΧΟΛΗΣΗ 
        For I As Integer = 0 To 58
            ' Entries sharing an Apaket are folded into the first active one: if entries 0 and 3
            ' match, entry 3's days, amounts and Amee are added to entry 0, entry 3 gets Atype -1,
            ' and entry 0 loses its Aapo/Aeos dates.
            If CalcKin.Atype(I) <> -1 Then
                CalcKin.Aeee(I) = 0
                For J As Integer = I + 1 To 59
                    If CalcKin.Apaket(I) = CalcKin.Apaket(J) And CalcKin.Atype(J) <> -1 Then
                        CalcKin.Adays(I) = CalcKin.Adays(I) + CalcKin.Adays(J)
                        CalcKin.Aapod(I) = CalcKin.Aapod(I) + CalcKin.Aapod(J)
                        CalcKin.AergazAx(I) = CalcKin.AergazAx(I) + CalcKin.AergazAx(J)
                        CalcKin.AergodAx(I) = CalcKin.AergodAx(I) + CalcKin.AergodAx(J)
                        CalcKin.Amee(I) = CalcKin.Amee(I) + CalcKin.Amee(J)
                        CalcKin.Aapo(I) = ""
                        CalcKin.Aeos(I) = ""
                        CalcKin.Atype(J) = -1
                    End If
                Next
            End If
        Next I
        For Nn As Integer = 0 To 59
            If Trim(CalcKin.Apaket(Nn)) <> "" Then
                CalcKin.Aeee(Nn) = 0
                For Mm As Integer = 0 To 59
                    ' A stored entry matches on equal Apaket and equal Atype, or when a stored
                    ' Atype 6 or 11 meets a recalculated Atype 0.
                    If CalcKin.Apaket(Nn) = Kin.Apaket(Mm) And (CalcKin.Atype(Nn) = Kin.Atype(Mm) Or ((Kin.Atype(Mm) = 6 Or Kin.Atype(Mm) = 11) And CalcKin.Atype(Nn) = 0)) Then
                        ' Fewer recalculated days than stored days aborts the whole batch: ExitSub
                        ' makes CalcKins and EnhmDiast return without calling UpdKins.
                        If CalcKin.Adays(Nn) < Kin.Adays(Mm) Then
                            MsgBox("Λανθασμένες ημέρες Α.Π.Δ. - Εργαζόμενος " & CalcKin.Ecode, vbCritical, "ΠΡΟΣΟΧΗ")
                            ExitSub = True
                            Exit Sub
                        End If
                        CalcKin.Adays(Nn) = CalcKin.Adays(Nn) - (Kin.Adays(Mm))
                        CalcKin.Aapod(Nn) = CalcKin.Aapod(Nn) - (Kin.Aapod(Mm))
                        CalcKin.AergazAx(Nn) = CalcKin.AergazAx(Nn) - (Kin.AergazAx(Mm))
                        CalcKin.AergodAx(Nn) = CalcKin.AergodAx(Nn) - (Kin.AergodAx(Mm))
                        CalcKin.Amee(Nn) = CalcKin.Amee(Nn) - (Kin.Amee(Mm))
                        ' An entry whose two amounts cancel to zero is marked inactive with Atype
                        ' -1.
                        If CalcKin.AergazAx(Nn) + CalcKin.AergodAx(Nn) = 0 Then CalcKin.Atype(Nn) = -1
                    End If
                Next Mm
            End If
        Next Nn
        UpdKins(CalcKin)
	End Sub

    ''' <summary>
    ''' Stamps the employment dates onto the A.P.D. entries of a Kapod 0 record, moves Kapod into
    ''' the 9-and-up range and writes the record through the four update routines.
    ''' </summary>
    Private Sub UpdKins(ByRef CalcKin As Kinrec)

        For Nn As Integer = 0 To 59
            If Trim(CalcKin.Apaket(Nn)) <> "" And CalcKin.Kapod = 0 Then
                ' The date strings are read as year in characters 1-4, month in 5-6 and day in
                ' 7-8; a date in the record's own month is rewritten as day, month, year, so
                ' "20200415" becomes "15042020".
                If Val(Mid(CalcKin.Iapenerg, 5, 2)) = CalcKin.Kmonth And Val(Mid(CalcKin.Iapenerg, 1, 4)) = CalcKin.Ketos Then
                    CalcKin.Aapo(Nn) = Mid(CalcKin.Iapenerg, 7, 2) & Mid(CalcKin.Iapenerg, 5, 2) & Mid(CalcKin.Iapenerg, 1, 4)
                End If
                If Val(Mid(CalcKin.Ienerg, 5, 2)) = CalcKin.Kmonth And Val(Mid(CalcKin.Ienerg, 1, 4)) = CalcKin.Ketos Then
                    CalcKin.Aeos(Nn) = Mid(CalcKin.Ienerg, 7, 2) & Mid(CalcKin.Ienerg, 5, 2) & Mid(CalcKin.Ienerg, 1, 4)
                End If
            End If
        Next Nn
        ' Kapod 0 becomes 9 and 1 becomes 10, the values EnhmDiast deletes before the next run.
        CalcKin.Kapod = CByte(CalcKin.Kapod + 9)
        ' A result with Khmeres equal to 0 is not written at all.
        If CalcKin.Khmeres <> 0 Then
            InsertBasics(CalcKin)
            UpdateKins(CalcKin)
            UpdateKinsIst(CalcKin)
            UpdateKinsApd(CalcKin)
        End If
    End Sub
	
	''' <summary>
	''' The batch runs only after the user answers Yes to the confirmation prompt.
	''' </summary>
	Private Sub UpdBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles UpdBut.Click
		If MsgBox("Το πρόγραμμα θα ενημερώσει με κινήσεις τις διαφορές των τακτικών του Απριλίου και Δ.Π. λόγω αναστολών. ΠΡΕΠΕΙ ΝΑ ΕΧΕΤΕ ΚΑΤΑΧΩΡΗΣΕΙ ΗΔΗ ΤΙΣ ΚΙΝΗΣΕΙΣ ΤΑΚΤΙΚΩΝ ΤΟΥ 4ου ΜΗΝΑ,ΔΠ, ΠΟΥ ΑΦΟΡΟΥΝ ΤΟΝ ΕΡΓΟΔΟΤΗ.", vbYesNo + vbCritical, "") = vbYes Then
            EnhmDiast()
		End If
	End Sub
End Class
