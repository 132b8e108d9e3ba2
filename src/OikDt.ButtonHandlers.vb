' Handles the buttons, combo events and checks of a payroll-entry form that edits one movement
' record held in the shared Kin structure. Nearly every handler first copies the form into Kin
' with LoadFrmToKin, changes Kin or a page counter, and then redraws with LoadKinToFrm, so edits
' on the visible page are kept. FixLocks decides which controls are editable from the key fields
' and the Oapod choice. LoadResSet loads the record for that key and uses Ergasia(19) to tell
' insert, modify and delete apart. SaveBut and DelBut write to or remove from the Oik and OikApd
' tables.
Option Strict Off
Option Explicit On

Imports ADODB
Partial Public Class OikDt
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Index is the end-date box of a sickness pair, so (Index - 1) / 2 gives slot 0 for Index 1
	''' and slot 1 for Index 3. Any amount deducted earlier for this slot is added back first, so
	''' running the check again never deducts twice.
	''' </summary>
	Private Sub CheckAsth(ByRef Index As Short)
		Dim Aform(7) As Date
		Dim Asth(1) As Date
		If AsthPos(((Index - 1) / 2)) <> -1 Then Kin.Ohmeres(AsthPos(((Index - 1) / 2))) = Kin.Ohmeres(AsthPos(((Index - 1) / 2))) + AsthDt(((Index - 1) / 2)) * 100
		AsthPos(((Index - 1) / 2)) = -1
		' The check runs only when both dates are filled; otherwise the slot just stays cleared at
		' -1.
		If Trim(OasthDt(Index - 1).Text) <> "" And Trim(OasthDt(Index).Text) <> "" Then
			Asth(0) = CDate(OasthDt(Index - 1).Text)
			Asth(1) = CDate(OasthDt(Index).Text)
			For I As Byte = 0 To 7
				If Trim(Odiast(I).Text) <> "" Then
					Aform(I) = CDate(Odiast(I).Text)
				Else
					Aform(I) = Date.FromOADate(0)
				End If
			Next 
			Dim Flg As Boolean = False
			' Odiast holds four start/end pairs. The sickness range must fall wholly inside one
			' pair. For example, if the pairs are the 1st to the 10th and the 11th to the 20th, a
			' sickness from the 12th to the 15th lands in period 1, and Ohmeres(1) drops by
			' KdtAsth(3) * 100 when Index is 3.
			For I As Byte = 0 To 6 Step 2
				If (Asth(0) >= Aform(I) And Asth(1) <= Aform(I + 1)) Then
					If Index = 1 Then
						Kin.Ohmeres(I \ 2) = Kin.Ohmeres(I \ 2) - Kin.KdtAsth(0) * 100
						AsthDt(((Index - 1) / 2)) = Kin.KdtAsth(0)
					Else
						Kin.Ohmeres(I \ 2) = Kin.Ohmeres(I \ 2) - Kin.KdtAsth(3) * 100
						AsthDt(((Index - 1) / 2)) = Kin.KdtAsth(3)
					End If
					' The period and the amount are stored so the next call can undo this
					' deduction with the same factor of 100.
					AsthPos(((Index - 1) / 2)) = I \ 2
					Flg = True
					Exit For
				End If
			Next 
			If Not Flg Then Call ErrMess(40, "", "", 0)
		End If
		Call LoadKinToFrm()
	End Sub
	
	''' <summary>
	''' Blank dates are skipped. Each period must start no later than it ends, and each end must
	''' fall strictly before the next start. So one period ending on the 10th and the next starting
	''' on the 10th fails with message 39 and returns False.
	''' </summary>
	Private Function CheckDiast() As Boolean
		Dim diast(7) As Date
		
		CheckDiast = False
		For I As Byte = 0 To 7
			If Trim(Odiast(I).Text) <> "" Then
				diast(I) = CDate(Odiast(I).Text)
			Else
				diast(I) = Date.FromOADate(0)
			End If
		Next 
		For I As Byte = 0 To 7 Step 2
			If (diast(I) > diast(I + 1)) And diast(I) <> Date.FromOADate(0) And diast(I + 1) <> Date.FromOADate(0) Then
				Call ErrMess(39, "", "", 0)
				Exit Function
			End If
			If I < 6 Then
				If (diast(I + 1) >= diast(I + 2)) And diast(I + 1) <> Date.FromOADate(0) And diast(I + 2) <> Date.FromOADate(0) Then
					Call ErrMess(39, "", "", 0)
					Exit Function
				End If
			End If
		Next 
		CheckDiast = True
	End Function
	
	Private Sub FixLocks()
		
		' The key is complete when company, project and employee codes are filled and the job code
		' is filled too. The job code can be left empty when Oapod is at index 1.
		EnFld = Not Trim(Ccode.Text) = "" And Not Trim(Pcode.Text) = "" And (Not Trim(Jcode.Text) = "" Or Oapod.SelectedIndex = 1) And Not Trim(Ecode.Text) = ""
		' Year and month can be edited only while the key is incomplete, so they cannot change
		' under a loaded record.
		Oetos.Enabled = Not EnFld
		Omonth.Enabled = Not EnFld
		' The control arrays differ in size. The loop runs to 29 for Osposo, and each If guards a
		' shorter array. Otakt uses indices 0–7 here, 8–9 through J + 8, and 10 for index 1 below.
		For J As Short = 0 To 29
			If J <= 3 Then
				Ohmeres(J).Enabled = EnFld And Oapod.SelectedIndex = 0
				Okyriak(J).Enabled = EnFld And Oapod.SelectedIndex = 0
				Oapol(J).Enabled = EnFld And Oapod.SelectedIndex = 0
				Oprokat(J).Enabled = EnFld And Oapod.SelectedIndex = 0
				Oprtpro(J).Enabled = EnFld And Oapod.SelectedIndex = 0
				OasthDt(J).Enabled = EnFld And Oapod.SelectedIndex = 0
			End If
			If J <= 1 Then
				OepidCod(J).Enabled = EnFld And Oapod.SelectedIndex = 0
				OepidAxia(J).Enabled = EnFld And Oapod.SelectedIndex = 0
				Otakt(J + 8).Enabled = EnFld And Oapod.SelectedIndex = 0
				OdtAsth(J).Enabled = EnFld And Oapod.SelectedIndex = 0
				OprAsth(J).Enabled = EnFld And Oapod.SelectedIndex = 0
				OflAsth(J).Enabled = EnFld And Oapod.SelectedIndex = 0
			End If
			If J <= 7 Then
				Ohours(J).Enabled = EnFld And Oapod.SelectedIndex = 0
				Oaxia(J).Enabled = EnFld And Oapod.SelectedIndex = 0
				Otakt(J).Enabled = EnFld And Oapod.SelectedIndex = 0
				Odiast(J).Enabled = EnFld And Oapod.SelectedIndex = 0
			End If
			If J >= 1 And J <= 2 Then
				ApdType(J).Enabled = EnFld And Oapod.SelectedIndex = 0
				Adays(J).Enabled = EnFld And Oapod.SelectedIndex = 0
				Ahmer(J).Enabled = EnFld And Oapod.SelectedIndex = 0
				Apaket(J).Enabled = EnFld And Oapod.SelectedIndex = 0
				Aapod(J).Enabled = EnFld And Oapod.SelectedIndex = 0
				AergazAx(J).Enabled = EnFld And Oapod.SelectedIndex = 0
				AergodAx(J).Enabled = EnFld And Oapod.SelectedIndex = 0
				Aapo(J).Enabled = EnFld And Oapod.SelectedIndex = 0
				Aeos(J).Enabled = EnFld And Oapod.SelectedIndex = 0
				Aika(J).Enabled = EnFld And Oapod.SelectedIndex = 0
			End If
			Osposo(J).Enabled = EnFld And Oapod.SelectedIndex = 0
		Next 
		Odays.Enabled = EnFld And Oapod.SelectedIndex = 0
		Omisthos.Enabled = EnFld And Oapod.SelectedIndex = 0
		Oaxia3.Enabled = EnFld And Oapod.SelectedIndex = 0
		Oepidoma.Enabled = EnFld And Oapod.SelectedIndex = 0
		' The retroactive-pay fields work the other way round from the regular ones and open only
		' when Oapod is at index 1.
		Oanadrom.Enabled = EnFld And Oapod.SelectedIndex = 1
		Otakt(10).Enabled = EnFld And Oapod.SelectedIndex = 1
		OanStEt.Enabled = EnFld And Oapod.SelectedIndex = 1
		OanEndEt.Enabled = EnFld And Oapod.SelectedIndex = 1
		OanStMon.Enabled = EnFld And Oapod.SelectedIndex = 1
		OanEndMon.Enabled = EnFld And Oapod.SelectedIndex = 1
		SaveBut.Enabled = EnFld
		' Printing needs only company and project codes, not the full key.
		PrtBut.Enabled = Not Trim(Ccode.Text) = "" And Not Trim(Pcode.Text) = ""
		ReCalcBut.Enabled = EnFld And Oapod.SelectedIndex = 0
		TaktBut.Enabled = EnFld And Oapod.SelectedIndex = 0
		AsthBut.Enabled = EnFld And Oapod.SelectedIndex = 0
		PrevApd.Enabled = EnFld And Oapod.SelectedIndex = 0
		NextApd.Enabled = EnFld And Oapod.SelectedIndex = 0
	End Sub
	
	Private Sub LoadResSet()
		' Runs only once per key, while the key is complete and Ergasia(19) is still 0. The load
		' calls below are expected to set Ergasia(19).
		If Not EnFld Or Ergasia(19) <> 0 Then Exit Sub
		Call LoadFrmToKin()
		Call LoadKinErg(Kin, RstRslt, True, True, True, True, False)
		Call LoadOikKin(Kin, RstRslt.Fields(94).Value, True, False, True)
		Call LoadKinToFrm()
		' A value of 1 is insert mode and 2 is an existing record. Only mode 2 enables Delete.
		If Ergasia(19) = 1 Then
			SaveBut.Text = "Εισαγωγή"
			' Field 132 holds a month at characters 3–4 and a year at 5–8. Because And binds
			' tighter than Or, message 58 appears when that year is earlier, or the year is the
			' same and the month is earlier. An example is month 3 of the form's year when the
			' form shows month 5.
			If Trim(RstRslt.Fields(132).Value) <> "" And Oapod.SelectedIndex = 0 And ((Val(Mid(RstRslt.Fields(132).Value, 5, 4)) < Val(Oetos.Text)) Or (Val(Mid(RstRslt.Fields(132).Value, 5, 4)) = Val(Oetos.Text)) And (Val(Mid(RstRslt.Fields(132).Value, 3, 2)) < Val(Omonth.Text))) Then Call ErrMess(58, Kin.Ccode, Kin.Ecode, 0)
			' New retroactive entries default from month 1 of the Sdate year to the month before
			' the form's month. For form month 1 this gives end month 0, which RecordOk rejects if
			' a retroactive amount is entered.
			If Oapod.SelectedIndex = 1 Then
				OanStEt.Text = Year(Sdate)
				OanStMon.Text = "1"
				OanEndEt.Text = Year(Sdate)
				OanEndMon.Text = Val(Omonth.Text) - 1
			End If
		Else
			SaveBut.Text = "Μεταβολή"
		End If
		DelBut.Enabled = Ergasia(19) = 2
	End Sub

    Private Sub Oapod_DropDown(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Oapod.DropDown
        ' Key handling is paused while the list is open and is restored in Oapod_Leave.
        KeysEnable = False
    End Sub
	
	
	Private Sub Oapod_Leave(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Oapod.Leave
		KeysEnable = True
		' Changing the payment kind discards the loaded record. The new selection is saved before
		' LoadKinToFrm resets the combo and is put back after it. Ergasia(19) is reset so
		' LoadResSet loads the record for the new kind.
		If Oapod.SelectedIndex <> Kin.Kapod Then
			Dim selast As Short = Oapod.SelectedIndex
			Call ZeroKinRec(Kin, True)
			Call LoadKinToFrm()
			Oapod.SelectedIndex = selast
			Ergasia(19) = 0
			Call FixLocks()
			Call LoadResSet()
		End If
	End Sub
	
	''' <summary>
	''' Maps stored type codes -1, 0, 6, 7, 9 and 11 to list positions -1 to 4; for example, 9
	''' becomes 3. Any other code returns Nothing.
	''' </summary>
	Private Function ConvKinApdType(ByVal ApdType As Short) As Object
		Select Case ApdType
			Case -1
				ConvKinApdType = -1
			Case 0
				ConvKinApdType = 0
			Case 6
				ConvKinApdType = 1
			Case 7
				ConvKinApdType = 2
            Case 9
                ConvKinApdType = 3
			Case 11
				ConvKinApdType = 4
		End Select
	End Function
	
	''' <summary>
	''' This is the inverse of ConvKinApdType: list position 3 becomes 9. Unlisted positions return
	''' Nothing.
	''' </summary>
	Private Function ConvFrmApdType(ByVal ApdType As Short) As Object
		Select Case ApdType
			Case -1
				ConvFrmApdType = -1
			Case 0
				ConvFrmApdType = 0
			Case 1
				ConvFrmApdType = 6
			Case 2
				ConvFrmApdType = 7
            Case 3
                ConvFrmApdType = 9
			Case 4
				ConvFrmApdType = 11
		End Select
	End Function
	
    Private Sub AsthBut_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles AsthBut.Click
        Call LoadFrmToKin()
        ' Page 1 of the sub-panel shows the sickness fields, and page 0, set by TaktBut, shows the
        ' other set.
        Ksymbpage = 1
        Call LoadKinToFrm()
    End Sub
	
	
    Private Sub DelBut_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles DelBut.Click
        On Error GoTo RoutError
        ' DefaultButton2 makes No the default answer.
        If MsgBox("ΠΡΟΣΟΧΗ !!!" & vbCr & vbCr & "Να διαγραφή η εγγραφή.", MsgBoxStyle.Critical Or MsgBoxStyle.YesNo Or MsgBoxStyle.DefaultButton2, "Διαγραφή Μισθοδοσίας") = MsgBoxResult.Yes Then
            Dim Cmd As New ADODB.Command
            Cmd.ActiveConnection = MisCon
            Cmd.CommandType = CommandTypeEnum.adCmdText
            ' The four text codes are bound in order to the ? placeholders. Year, month and
            ' payment kind are numeric and are added to the SQL text directly.
            Cmd.Parameters.Append(Cmd.CreateParameter("Ccode", DataTypeEnum.adVarWChar, ParameterDirectionEnum.adParamInput, 255, Kin.Ccode))
            Cmd.Parameters.Append(Cmd.CreateParameter("Pcode", DataTypeEnum.adVarWChar, ParameterDirectionEnum.adParamInput, 255, Kin.Pcode))
            Cmd.Parameters.Append(Cmd.CreateParameter("Jcode", DataTypeEnum.adVarWChar, ParameterDirectionEnum.adParamInput, 255, Kin.Jcode))
            Cmd.Parameters.Append(Cmd.CreateParameter("Ecode", DataTypeEnum.adVarWChar, ParameterDirectionEnum.adParamInput, 255, Kin.Ecode))
            Dim Sqlstr As String = "Delete From Oik Where Ccode=? And Pcode=? And Jcode=? And Ecode=? And Oetos=" & CStr(Kin.Ketos) & " And Omonth=" & Kin.Kmonth & " And Oapod=" & Kin.Kapod
            Cmd.CommandText = Sqlstr
            Cmd.Execute()
            ' The same key, with AapodType matched to Kapod, removes the linked OikApd rows.
            Sqlstr = "Delete From OikApd Where Ccode=? And Pcode=? And Jcode=? And Ecode=? And Aetos=" & CStr(Kin.Ketos) & " And Amonth=" & Kin.Kmonth & " And AapodType=" & Kin.Kapod
            Cmd.CommandText = Sqlstr
            Cmd.Execute()
        End If
        ' The form is cleared and relocked whether or not the user confirmed.
        Call ClrAll()
        Call FixLocks()
        GoTo RoutEnd
RoutError: 
        ' This ADO error code is shown through message 7, and any other error shows its number and
        ' text.
        If Err.Number = -2147217900 Then
            Call ErrMess(7, "", "", 0)
        Else
            MsgBox(Err.Number & " " & Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ !!!")
        End If
RoutEnd: 
        On Error GoTo 0
    End Sub


    Private Sub NextApd_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles NextApd.Click
        Call LoadFrmToKin()
        ' The offset steps through 0, 3 and 6 and wraps, which matches the nine Atype entries
        ' RecordOk checks. Next from 6 goes to 0, and Prev from 0 goes to 6.
        If KapdPage < 6 Then
            KapdPage = KapdPage + 3
        Else
            KapdPage = 0
        End If
        Call LoadKinToFrm()
    End Sub

    Private Sub PrevApd_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles PrevApd.Click
        Call LoadFrmToKin()
        If KapdPage > 0 Then
            KapdPage = KapdPage - 3
        Else
            KapdPage = 6
        End If
        Call LoadKinToFrm()
    End Sub

    Private Sub PrtBut_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles PrtBut.Click
        PopStr = "Μισθοδοτική Κατάσταση|Αποδείξεις Πληρωμών|Λογιστικό Αρθρο|Εξοδος|"
        LbPopUp.ShowDialog()
        ' Choice 4 is the Exit entry, and 0 means no choice was made.
        If PopSelected = 4 Or PopSelected = 0 Then Exit Sub
        Select Case PopSelected
            Case 1
                ' The same code is passed as both the from and to bound, so only this company and
                ' project are printed.
                Call PrtOikMisthKat(Ccode.Text, Ccode.Text, "", Pcode.Text, Pcode.Text, "", CShort(Val(Oetos.Text)), CByte(Val(Omonth.Text)), False, True, "", "", "")
            Case 2
                If Trim(Ccode.Text) = "" Or Trim(Pcode.Text) = "" Then Exit Sub
                EntSel = 5
                EntAnt = 1
                EntShow = True
                EntPdf = False
                EntParat = False
                EntProkat = False
                EntApod = Oapod.SelectedIndex
                ' The second report reads its settings from the shared Ent* values. The company
                ' code is padded to 10 characters. The project code fills both 10-character from
                ' and to slots, followed by a 10-asterisk slot.
                EntRec = Ccode.Text & StrDup(10 - Len(Ccode.Text), " ")
                EntRst = Pcode.Text & StrDup(10 - Len(Pcode.Text), " ") & Pcode.Text & StrDup(10 - Len(Pcode.Text), " ") & StrDup(10, "*")
                EntEtos(0) = Kin.Ketos
                EntApo = Kin.Kmonth
                EntEos = EntApo
                Ent0.MdiParent = Main
                Ent0.Show()
            Case 3
                Call PrtOikLogArth(Ccode.Text, Ccode.Text, "", Pcode.Text, Pcode.Text, "", CShort(Val(Oetos.Text)), CByte(Val(Omonth.Text)), False, "", "", "")
        End Select
    End Sub


    Private Sub ReCalcBut_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles ReCalcBut.Click
        ' Both lock combos are set to index 0 before the form is read, so Kin holds unlocked
        ' values for the recalculation. Only payment kind 0 is recalculated.
        Olockrec.SelectedIndex = 0
        OlockApd.SelectedIndex = 0
        Call LoadFrmToKin()
        If Kin.Kapod = 0 Then Call CalcMis(Kin, 1, False, True, True)
        Call LoadKinToFrm()
    End Sub

    Private Sub SaveBut_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles SaveBut.Click
        Dim tRst As New ADODB.Recordset
        If Demo() = False Then Exit Sub
        ' New records are refused for an inactive company.
        If GlComp.Cactive = 0 And Trim(Ccode.Text) <> "" And Ergasia(19) = 1 Then
            Call ErrMess(50, "", "", 0)
            Exit Sub
        End If
        On Error GoTo RoutError
        Call LoadFrmToKin()
        ' When the payment, deduction and net totals are all zero, nothing is written and the form
        ' is left as it is.
        If Not (Kin.Sapod = 0 And Kin.Skrat = 0 And Kin.Splhr = 0) Then
            ' Mode 3 skips the validation in RecordOk.
            If Ergasia(19) <> 3 Then
                If Not RecordOk() Then GoTo RoutExit
            End If
            ' Inserts first check the identity with ChkIdent and create the base row. Both modes
            ' then update the detail and payment rows.
            If Ergasia(19) = 1 Then
                If Not ChkIdent() Then GoTo RoutExit
                Call InsertOikBasics(Kin)
            End If
            Call UpdateOikKins(Kin)
            Call UpdateOikKinsApd(Kin)
            Call ClrAll()
            Call FixLocks()
        End If
        GoTo RoutExit

RoutError: 
        If Err.Number = -2147217900 Then
            Call ErrMess(7, "", "", 0)
        Else
            MsgBox(Err.Number & " " & Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ !!!")
        End If
RoutExit: 
        On Error GoTo 0
    End Sub


    Private Sub TaktBut_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles TaktBut.Click
        Call LoadFrmToKin()
        Ksymbpage = 0
        Call LoadKinToFrm()
    End Sub

    Private Function RecordOk() As Boolean
        RecordOk = False
        ' And binds tighter than Or, so an empty job code is rejected only when the payment kind
        ' is 0. This matches the lock rule in FixLocks.
        If Kin.Ketos = 0 Or Kin.Kmonth = 0 Or Kin.Ccode = "" Or Kin.Ecode = "" Or Kin.Pcode = "" Or Kin.Jcode = "" And Kin.Kapod = 0 Then
            Call ErrMess(11, "", "", 0)
            Exit Function
        End If
        For I As Byte = 0 To 1
            ' Each nonzero sickness amount at index 0 or 1 needs both its dates, at positions 2I
            ' and 2I + 1.
            If Kin.KdtAsth(I) <> 0 And (Trim(Kin.KasthDt(I * 2)) = "" Or Trim(Kin.KasthDt(I * 2 + 1)) = "") Then
                MsgBox("Ελλειπή στοιχεία ασθενειών.", MsgBoxStyle.Information, "ΠΡΟΣΟΧΗ")
                Exit Function
            End If
        Next 
        If Kin.Kanadrom <> 0 And (Kin.KanEt(0) = 0 Or Kin.KanEt(1) = 0 Or Kin.KanMon(0) = 0 Or Kin.KanMon(1) = 0) Then
            MsgBox("Ελλειπή στοιχεία αναδρομικών.", MsgBoxStyle.Information, "ΠΡΟΣΟΧΗ")
            Exit Function
        End If
        For I As Byte = 0 To 8
            ' An Atype of -1 marks an unused insurance entry, and every other entry must be
            ' complete.
            If Kin.Atype(I) <> -1 Then
                If Kin.Atype(I) = 0 And Kin.Adays(I) = 0 Then
                    MsgBox("Μηδενικές ασφαλιστικές ημέρες.", MsgBoxStyle.Information, "ΠΡΟΣΟΧΗ")
                    Exit Function
                End If
                If Trim(Kin.Ikad) = "" Or Trim(Kin.IkadEid) = "" Then
                    MsgBox("Κενό ΚΑΔ-Ειδικότητα.", MsgBoxStyle.Information, "ΠΡΟΣΟΧΗ")
                    Exit Function
                End If
                If Trim(Kin.Apaket(I)) = "" Then
                    MsgBox("Κενό πακέτο κάλυψης.", MsgBoxStyle.Information, "ΠΡΟΣΟΧΗ")
                    Exit Function
                End If
                ' Types 0, 6 and 7 also need from and to dates.
                If (Kin.Atype(I) = 0 Or Kin.Atype(I) = 6 Or Kin.Atype(I) = 7) And (Trim(Kin.Aapo(I)) = "" Or Trim(Kin.Aeos(I)) = "") Then
                    MsgBox("Ελλειπή στοιχεία ημερομηνιών.", MsgBoxStyle.Information, "ΠΡΟΣΟΧΗ")
                    Exit Function
                End If
            End If
        Next 
        ' A negative net amount needs the user's confirmation unless the payment kind is 8.
        If Kin.Splhr < 0 And Kin.Kapod <> 8 Then
            If MsgBox("Αρνητικό πληρωτεό. Να καταχωρηθεί η κίνηση;", MsgBoxStyle.Information Or MsgBoxStyle.YesNo, "ΠΡΟΣΟΧΗ") = MsgBoxResult.No Then Exit Function
        End If
        RecordOk = True
    End Function


    Private Sub PrtSymb_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrtSymb.Click
        KeyPr = 0
        EntSel = 47
        EntShow = True
        EntPdf = False
        EntAnt = 1
        EntRec = Ccode.Text
        ' Builds a fixed-width key: project 10, job 4, employee 10, year 4 and month 2 characters,
        ' then the payment-kind index. The company code goes unpadded in EntRec.
        EntRst = Pcode.Text & StrDup(10 - Len(Pcode.Text), " ") & Jcode.Text & StrDup(4 - Len(Jcode.Text), " ") & Ecode.Text & StrDup(10 - Len(Ecode.Text), " ") & Oetos.Text & StrDup(4 - Len(Oetos.Text), " ") & Omonth.Text & StrDup(2 - Len(Omonth.Text), " ") & Oapod.SelectedIndex
        Ent1.MdiParent = Main
        Ent1.Show()
    End Sub


    Private Sub LoadHelp()
        HlpFlName = "OikDt"
        HlpScrName = "Διαχείριση Οικοδομικών Κινήσεων"
        ' When MasterCode is set, the help text opens in the editor; otherwise it opens in the
        ' viewer.
        If MasterCode Then
            HelpEdit.MdiParent = Main
            HelpEdit.Show()
        Else
            HelpShow.MdiParent = Main
            HelpShow.Show()
        End If
    End Sub
End Class
