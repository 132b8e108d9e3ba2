' Saves the employee's extra record and keeps the form's date boxes, drop-down lists and nested
' area codes consistent while they are edited. SaveBut_Click checks the required fields and packs
' check boxes and list choices into fixed-position flag strings. It can insert a blank row first,
' then updates the row in two statements keyed by the trimmed company and employee codes from
' ErgDt. Date boxes are checked on leaving, and the calendar pictures fill them. The area codes
' form a chain in which each lookup is filtered by the code above it, so changing a higher code
' clears the codes beneath it.
Option Strict Off
Option Explicit On
Partial Public Class ErgRest
		Inherits System.Windows.Forms.Form
	
    ''' <summary>
    ''' The checks run in this order and only the first failing one is reported. Each one exits
    ''' before the error trap is set and before anything is written, so a failed check leaves the
    ''' database untouched.
    ''' </summary>
    Private Sub SaveBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SaveBut.Click
        Dim Flags As String
        Dim Flags1 As String
        ' Index 0 of these lists counts as nothing chosen.
        If EtypTaft.SelectedIndex = 0 Then
            MsgBox("Ασυμπλήρωτος τύπος ταυτότητας.", MsgBoxStyle.Information, "ΠΡΟΣΟΧΗ")
            Exit Sub
        End If
        ' A checked Etopo(1) requires ProgCode, and a checked EepidAner requires OaedCode.
        If Etopo(1).CheckState = System.Windows.Forms.CheckState.Checked And Trim(ProgCode.Text) = "" Then
            MsgBox("Ασυμπλήρωτο προγραμμα ΟΑΕΔ.", MsgBoxStyle.Information, "ΠΡΟΣΟΧΗ")
            Exit Sub
        End If
        If EepidAner.CheckState = System.Windows.Forms.CheckState.Checked And Trim(OaedCode.Text) = "" Then
            MsgBox("Ασυμπλήρωτη υπηρεσία ΟΑΕΔ.", MsgBoxStyle.Information, "ΠΡΟΣΟΧΗ")
            Exit Sub
        End If
        If Trim(YphkCode.Text) = "" Then
            MsgBox("Ασυμπλήρωτη υπηκοότητα.", MsgBoxStyle.Information, "ΠΡΟΣΟΧΗ")
            Exit Sub
        End If
        If Trim(EidCode.Text) = "" Then
            MsgBox("Ασυμπλήρωτη ειδικότητα.", MsgBoxStyle.Information, "ΠΡΟΣΟΧΗ")
            Exit Sub
        End If
        If Eekped.SelectedIndex = 0 Then
            MsgBox("Ασυμπλήρωτo εκπαιδευτικό επίπεδο.", MsgBoxStyle.Information, "ΠΡΟΣΟΧΗ")
            Exit Sub
        End If
        ' And binds tighter than Or, so a checked Emetak needs either all four Alli codes filled
        ' or NationCode alone. For example, a filled NationCode with every Alli code blank passes.
        If Emetak.CheckState = System.Windows.Forms.CheckState.Checked And Not (Trim(PerCodeAlli.Text) <> "" And Trim(KalCodeAlli.Text) <> "" And Trim(DimCodeAlli.Text) <> "" And Trim(KoinCodeAlli.Text) <> "" Or Trim(NationCode.Text) <> "") Then
            MsgBox("Ασυμπλήρωτα στοιχεία μετακίνησης.", MsgBoxStyle.Information, "ΠΡΟΣΟΧΗ")
            Exit Sub
        End If

        If SameProg.CheckState = System.Windows.Forms.CheckState.Checked And Trim(EantCode.Text) = "" Then
            MsgBox("Δεν έχετε ορίσει τον αντικαθιστούμενο εργαζόμενο.", MsgBoxStyle.Information, "ΠΡΟΣΟΧΗ")
            Exit Sub
        End If

        ' From here on, a failing statement shows its number and text, and the run resumes at the
        ' next statement. A failed insert or update does not stop the rest, and the form still
        ' closes.
        On Error GoTo ErrHand ' <=== SET THE ERROR TRAP.

        ' Eflags is a fixed-position string. Position 1 is a character whose code is EtypTaft's
        ' index plus 1, so index 3 is stored as Chr(4). Position 3 uses the same scheme for
        ' EadDiamTyp. Positions 2, 4 and 6 are the EadDiam, EadDiamEgr and EadVisa states, where 0
        ' is unchecked, 1 checked and 2 indeterminate. Positions 5 and 7 are the EadDiamTypEgr and
        ' EorgAsf indexes, which keep one character only while they are below 10.
        Flags = Chr(EtypTaft.SelectedIndex + 1) & CStr(EadDiam.CheckState) & Chr(EadDiamTyp.SelectedIndex + 1) & CStr(EadDiamEgr.CheckState) & CStr(EadDiamTypEgr.SelectedIndex) & CStr(EadVisa.CheckState) & CStr(EorgAsf.SelectedIndex)
        ' Two-digit indexes are padded so the positions stay fixed: index 5 becomes "05", and
        ' index 12 stays "12". Eekped fills positions 8-9, EepagKat 10, Ethemat 11-12 and EeidKat
        ' 13-14.
        Flags = Flags & IIf(Eekped.SelectedIndex <= 9, "0" & CStr(Eekped.SelectedIndex), CStr(Eekped.SelectedIndex)) & CStr(EepagKat.CheckState)
        Flags = Flags & IIf(Ethemat.SelectedIndex <= 9, "0" & CStr(Ethemat.SelectedIndex), CStr(Ethemat.SelectedIndex))
        Flags = Flags & IIf(EeidKat.SelectedIndex <= 9, "0" & CStr(EeidKat.SelectedIndex), CStr(EeidKat.SelectedIndex))
        ' Positions 15 to 21 are one state digit each: Eypol, Emetak, Etopo(0), Etopo(1),
        ' EepidAner, SameProg, Ethel.
        Flags = Flags & CStr(Eypol.CheckState) & CStr(Emetak.CheckState) & CStr(Etopo(0).CheckState) & CStr(Etopo(1).CheckState) & CStr(EepidAner.CheckState) & CStr(SameProg.CheckState) & CStr(Ethel.CheckState)
        ' Flags1 is written to Enflags by the second update.
        Flags1 = CStr(Epopt.SelectedIndex) & CStr(Psifiaki.CheckState) & CStr(Kart.CheckState)

        ' For a new record, a row with blank defaults is inserted first, so the updates that
        ' follow have a row to change.
        If Ergasia = 1 Then
            LookupCmd("Insert Into ErgRest (Ccode,Ecode,AmKae,Ekat,Ebathmos,Ebic,Esymb,AmCode) " & "Values(?,?,'','','','',0,'')", Trim(ErgDt.Ccode.Text), Trim(ErgDt.Ecode.Text)).Execute()
        End If

        ' The hours box shows thousands marks, so it is read with CDbl, not Val; left blank (F10
        ' from inside it) it is 0, as its Leave would make it.
        LookupCmd("Update ErgRest Set Eflags=?,EekdArxi=?,EekdDat=?,ElhxhDat=?,EadDiamNumEgr=?,EadDiamDatEgr=?,EadVisaNum=?,EadVisaApo=?,EadVisaEos=?,EanergNum=?,Efax=?,Eemail=?,EantKat=?,EantKatApo=?,EantKatEos=?,EantKatHour=?,EantKatEtos=?,Eallo=?,EadDiamNum=?,EadDiamDat=?,Especial=?,PerCode=?,KalCode=?,DimCode=?,KoinCode=?,Yphk=?,Nation=?,OaedCode=?,Xen1=?,Xen2=?,ProgCode=?,PerCodeAlli=?,KalCodeAlli=?,DimCodeAlli=?,KoinCodeAlli=?,FlNameAn=?,FlNameAp=?,FlNameTr=?,FlNameNe=?,EidCode=?,EantCode=? Where Ccode=? And Ecode=?", Flags, EekdArxi.Text, Mid(EekdDat.Text, 1, 2) & Mid(EekdDat.Text, 4, 2) & Mid(EekdDat.Text, 7, 4), Mid(ElhxhDat.Text, 1, 2) & Mid(ElhxhDat.Text, 4, 2) & Mid(ElhxhDat.Text, 7, 4), EadDiamNumEgr.Text, Mid(EadDiamDatEgr.Text, 1, 2) & Mid(EadDiamDatEgr.Text, 4, 2) & Mid(EadDiamDatEgr.Text, 7, 4), EadVisaNum.Text, Mid(EadVisaApo.Text, 1, 2) & Mid(EadVisaApo.Text, 4, 2) & Mid(EadVisaApo.Text, 7, 4), Mid(EadVisaEos.Text, 1, 2) & Mid(EadVisaEos.Text, 4, 2) & Mid(EadVisaEos.Text, 7, 4), EanergNum.Text, Efax.Text, Eemail.Text, EantKat.Text, Mid(EantKatApo.Text, 1, 2) & Mid(EantKatApo.Text, 4, 2) & Mid(EantKatApo.Text, 7, 4), Mid(EantKatEos.Text, 1, 2) & Mid(EantKatEos.Text, 4, 2) & Mid(EantKatEos.Text, 7, 4), If(Trim(EantKatHour.Text) = "", 0, CDbl(EantKatHour.Text)), Val(EantKatEtos.Text), Eallo.Text, EadDiamNum.Text, Mid(EadDiamDat.Text, 1, 2) & Mid(EadDiamDat.Text, 4, 2) & Mid(EadDiamDat.Text, 7, 4), Especial.SelectedIndex, PerCode.Text, KalCode.Text, DimCode.Text, KoinCode.Text, YphkCode.Text, NationCode.Text, OaedCode.Text, XenhCode(0).Text, XenhCode(1).Text, ProgCode.Text, PerCodeAlli.Text, KalCodeAlli.Text, DimCodeAlli.Text, KoinCodeAlli.Text, Efile(0).Text, Efile(1).Text, Efile(2).Text, Efile(3).Text, EidCode.Text, EantCode.Text, Trim(ErgDt.Ccode.Text), Trim(ErgDt.Ecode.Text)).Execute()

        ' Flags is reused for Thflags. The fixed "0" keeps the third position filled.
        Flags = CStr(ThForKat.SelectedIndex) & CStr(ThVoucher.CheckState) & "0" & CStr(ThEkpKat.SelectedIndex) & CStr(ThProgEkp.SelectedIndex) & CStr(ThErgKat1.SelectedIndex) & CStr(ThErgKat2.SelectedIndex)

        ' Each date box holds dd/mm/yyyy. The Mid calls keep characters 1-2, 4-5 and 7-10, so the
        ' stored value is ddmmyyyy, and a blank box gives an empty string. Val turns a blank or
        ' non-numeric box into 0.
        LookupCmd("Update ErgRest Set ThCodProg=?,ThCodForea=?,Thflags=?,ThKayas=?,ThantikEkp=?,ThHmlIxIEkp=?,ThMhnAnerg=?,Thepon=?,ThAfm=?,ThOdos=?,ThTk=?,Ththlef=?,ThEmail=?,ThOres=?,ThOres1=?,ThDays=?,ThStart=?,ThEnd=?,ThIka=?,EtopErg=?,PrXora=?,PrSxOnom=?,PrSxoli=?,PrTmhma=?,PrEggr=?,Enflags=?,EprosTm=?,EsymbOr=? Where Ccode=? And Ecode=?", ThCodProg.Text, ThCodForea.Text, Flags, ThKayas.Text, ThAntikEkp.Text, Mid(ThLixiEkp.Text, 1, 2) & Mid(ThLixiEkp.Text, 4, 2) & Mid(ThLixiEkp.Text, 7, 4), Val(ThMhnAnerg.Text), ThEpon.Text, ThAfm.Text, ThOdos.Text, ThTk.Text, ThThlef.Text, ThEmail.Text, Val(ThOres(0).Text), Val(ThOres(1).Text), Val(ThDays.Text), Mid(ThStart.Text, 1, 2) & Mid(ThStart.Text, 4, 2) & Mid(ThStart.Text, 7, 4), Mid(ThEnd.Text, 1, 2) & Mid(ThEnd.Text, 4, 2) & Mid(ThEnd.Text, 7, 4), ThIka.Text, EtopErg.Text, PrXora.Text, PrSxOnom.Text, PrSxoli.Text, PrTmhma.Text, PrEggr.Text, Flags1, Val(EprosTm.Text), Val(EsymbOr.Text), Trim(ErgDt.Ccode.Text), Trim(ErgDt.Ecode.Text)).Execute()


        ' The trap is cleared before closing, so an error from Close is raised rather than resumed
        ' past.
        On Error GoTo 0
        Me.Close()
        Exit Sub
ErrHand: ' <=== DEFINE THE ERROR TRAP.
        MsgBox(CStr(Err.Number) & " " & Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ !!!")
        ' After a failure in the first update, this resumes into the second update.
        Resume Next
    End Sub
	
	''' <summary>
	''' Each list has a Leave and DropDown pair. KeysEnabled is False while a list is dropped down,
	''' and leaving the box sets it back to True. It stays False if the list closes while focus
	''' remains in the box.
	''' </summary>
	Private Sub EtypTaft_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles EtypTaft.Leave
		KeysEnabled = True
	End Sub

    Private Sub EtypTaft_DropDown(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles EtypTaft.DropDown
        KeysEnabled = False
    End Sub
	
	Private Sub EadDiamTyp_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles EadDiamTyp.Leave
		KeysEnabled = True
	End Sub

    Private Sub EadDiamTyp_DropDown(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles EadDiamTyp.DropDown
        KeysEnabled = False
    End Sub
	
	Private Sub EadDiamTypEgr_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles EadDiamTypEgr.Leave
		KeysEnabled = True
	End Sub

    Private Sub EadDiamTypEgr_DropDown(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles EadDiamTypEgr.DropDown
        KeysEnabled = False
    End Sub
	
	Private Sub EorgAsf_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles EorgAsf.Leave
		KeysEnabled = True
	End Sub

    Private Sub EorgAsf_DropDown(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles EorgAsf.DropDown
        KeysEnabled = False
    End Sub
	
	Private Sub Eekped_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Eekped.Leave
		KeysEnabled = True
	End Sub

    Private Sub Eekped_DropDown(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Eekped.DropDown
        KeysEnabled = False
    End Sub
	
	Private Sub Ethemat_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ethemat.Leave
		KeysEnabled = True
	End Sub

    Private Sub Ethemat_DropDown(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ethemat.DropDown
        KeysEnabled = False
    End Sub
	
	Private Sub EeidKat_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles EeidKat.Leave
		KeysEnabled = True
	End Sub

    Private Sub EeidKat_DropDown(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles EeidKat.DropDown
        KeysEnabled = False
    End Sub
	
	''' <summary>
	''' GetIndex tells which calendar picture was clicked. ShowDialog blocks until the calendar
	''' closes. Lbprog.Wdate is then copied into the matching date box, and focus moves to the field
	''' after it. An index outside 0-10 copies nothing.
	''' </summary>
	Private Sub Cal_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Cal.Click
		Dim Index As Short = Cal.GetIndex(eventSender)
		Lbcalendar.ShowDialog()
		Select Case Index
			Case 0
				EekdDat.Text = Lbprog.Wdate
				ElhxhDat.Focus()
			Case 1
				ElhxhDat.Text = Lbprog.Wdate
				EadDiam.Focus()
			Case 2
				EadDiamDatEgr.Text = Lbprog.Wdate
				EadVisa.Focus()
			Case 3
				EadVisaApo.Text = Lbprog.Wdate
				EadVisaEos.Focus()
			Case 4
				EadVisaEos.Text = Lbprog.Wdate
				EorgAsf.Focus()
			Case 5
				EantKatApo.Text = Lbprog.Wdate
				EantKatEos.Focus()
			Case 6
				EantKatEos.Text = Lbprog.Wdate
				Eypol.Focus()
			Case 7
				EadDiamDat.Text = Lbprog.Wdate
				EadDiamEgr.Focus()
			Case 8
				ThLixiEkp.Text = Lbprog.Wdate
				ThMhnAnerg.Focus()
			Case 9
				ThStart.Text = Lbprog.Wdate
				ThEnd.Focus()
			Case 10
				ThEnd.Text = Lbprog.Wdate
				ThIka.Focus()
		End Select
	End Sub
	
	''' <summary>
	''' The whole date is selected so that typing replaces it.
	''' </summary>
	Private Sub EekdDat_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles EekdDat.Enter
		EekdDat.SelectionStart = 0
		EekdDat.SelectionLength = EekdDat.MaxLength
	End Sub
	
	''' <summary>
	''' VB's And does not short-circuit, so FixDate runs even on a blank box. Its result matters
	''' only for non-blank text: a blank box stays blank, and text that FixDate rejects is cleared.
	''' </summary>
	Private Sub EekdDat_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles EekdDat.Leave
		Dim Adate As String
		Adate = Trim(EekdDat.Text)
		If Adate <> "" And (FixDate(Adate) = False) Then Adate = ""
		EekdDat.Text = Adate
	End Sub
	
	Private Sub ElhxhDat_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ElhxhDat.Enter
		ElhxhDat.SelectionStart = 0
		ElhxhDat.SelectionLength = ElhxhDat.MaxLength
	End Sub
	
	Private Sub ElhxhDat_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ElhxhDat.Leave
		Dim Adate As String
		Adate = Trim(ElhxhDat.Text)
		If Adate <> "" And (FixDate(Adate) = False) Then Adate = ""
		ElhxhDat.Text = Adate
	End Sub
	
	Private Sub EadDiamDatEgr_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles EadDiamDatEgr.Enter
		EadDiamDatEgr.SelectionStart = 0
		EadDiamDatEgr.SelectionLength = EadDiamDatEgr.MaxLength
	End Sub
	
	Private Sub EadDiamDatEgr_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles EadDiamDatEgr.Leave
		Dim Adate As String
		Adate = Trim(EadDiamDatEgr.Text)
		If Adate <> "" And (FixDate(Adate) = False) Then Adate = ""
		EadDiamDatEgr.Text = Adate
	End Sub
	
	Private Sub EadDiamDat_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles EadDiamDat.Enter
		EadDiamDat.SelectionStart = 0
		EadDiamDat.SelectionLength = EadDiamDat.MaxLength
	End Sub
	
	Private Sub EadDiamDat_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles EadDiamDat.Leave
		Dim Adate As String
		Adate = Trim(EadDiamDat.Text)
		If Adate <> "" And (FixDate(Adate) = False) Then Adate = ""
		EadDiamDat.Text = Adate
	End Sub
	
	Private Sub EadVisaApo_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles EadVisaApo.Enter
		EadVisaApo.SelectionStart = 0
		EadVisaApo.SelectionLength = EadVisaApo.MaxLength
	End Sub
	
	Private Sub EadVisaApo_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles EadVisaApo.Leave
		Dim Adate As String
		Adate = Trim(EadVisaApo.Text)
		If Adate <> "" And (FixDate(Adate) = False) Then Adate = ""
		EadVisaApo.Text = Adate
	End Sub
	
	Private Sub EadVisaEos_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles EadVisaEos.Enter
		EadVisaEos.SelectionStart = 0
		EadVisaEos.SelectionLength = EadVisaEos.MaxLength
	End Sub
	
	Private Sub EadVisaEos_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles EadVisaEos.Leave
		Dim Adate As String
		Adate = Trim(EadVisaEos.Text)
		If Adate <> "" And (FixDate(Adate) = False) Then Adate = ""
		EadVisaEos.Text = Adate
	End Sub
	
	Private Sub EantkatApo_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles EantKatApo.Enter
		EantKatApo.SelectionStart = 0
		EantKatApo.SelectionLength = EantKatApo.MaxLength
	End Sub
	
	Private Sub EantkatApo_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles EantKatApo.Leave
		Dim Adate As String
		Adate = Trim(EantKatApo.Text)
		If Adate <> "" And (FixDate(Adate) = False) Then Adate = ""
		EantKatApo.Text = Adate
	End Sub
	
	Private Sub EantkatEos_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles EantKatEos.Enter
		EantKatEos.SelectionStart = 0
		EantKatEos.SelectionLength = EantKatEos.MaxLength
	End Sub
	
	Private Sub EantkatEos_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles EantKatEos.Leave
		Dim Adate As String
		Adate = Trim(EantKatEos.Text)
		If Adate <> "" And (FixDate(Adate) = False) Then Adate = ""
		EantKatEos.Text = Adate
	End Sub
    ''' <summary>
    ''' KalCodes(0, 0) is compared with the trimmed code. If it is non-empty and differs, the lower
    ''' codes and their descriptions are cleared, because each lower lookup is filtered by the code
    ''' above it. If it is empty, nothing is cleared.
    ''' </summary>
    Private Sub PerCode_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles PerCode.Leave
        If Trim(PerCode.Text) <> KalCodes(0, 0) And KalCodes(0, 0) <> "" Then
            KalCode.Text = ""
            KalPerig.Text = ""
            DimCode.Text = ""
            DimPerig.Text = ""
            KoinCode.Text = ""
            KoinPerig.Text = ""
        End If
        LoadPerPer()
    End Sub
    ''' <summary>
    ''' A blank code clears the description without querying. A code with no match is cleared along
    ''' with its description. Quotes are doubled so they stay inside the SQL literal, and the keyset
    ''' cursor lets RecordCount be read.
    ''' </summary>
    Private Sub LoadPerPer()
        Dim dbs As ADODB.Recordset

        dbs = New ADODB.Recordset
        If Trim(PerCode.Text) = "" Then
            PerPerig.Text = ""
            Exit Sub
        End If

        dbs.Open("Select PerPer From KalPer" & " Where PerCode='" & Replace(PerCode.Text, "'", "''") & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
        If dbs.RecordCount > 0 Then
            PerPerig.Text = dbs.Fields(0).Value
        Else
            PerCode.Text = ""
            PerPerig.Text = ""
        End If
        dbs.Close()
        dbs = Nothing
    End Sub
    ''' <summary>
    ''' Works one level down from PerCode_Leave: it compares with KalCodes(0, 1) and clears only the
    ''' Dim and Koin codes.
    ''' </summary>
    Private Sub KalCode_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles KalCode.Leave
        If Trim(KalCode.Text) <> KalCodes(0, 1) And KalCodes(0, 1) <> "" Then
            DimCode.Text = ""
            DimPerig.Text = ""
            KoinCode.Text = ""
            KoinPerig.Text = ""
        End If
        LoadKalPerEnot()
    End Sub
    ''' <summary>
    ''' KalCode is matched together with PerCode (as KalSynd). A KalCode that exists only under
    ''' another PerCode is treated as unknown and cleared.
    ''' </summary>
    Private Sub LoadKalPerEnot()
        Dim dbs As ADODB.Recordset

        dbs = New ADODB.Recordset
        If Trim(KalCode.Text) = "" Then
            KalPerig.Text = ""
            Exit Sub
        End If

        dbs.Open("Select KalPer From KalPerEnot" & " Where KalSynd='" & Replace(PerCode.Text, "'", "''") & "' And KalCode='" & Replace(KalCode.Text, "'", "''") & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
        If dbs.RecordCount > 0 Then
            KalPerig.Text = dbs.Fields(0).Value
        Else
            KalCode.Text = ""
            KalPerig.Text = ""
        End If
        dbs.Close()
        dbs = Nothing
    End Sub
    ''' <summary>
    ''' Compares with KalCodes(0, 2). Only the Koin code sits below DimCode.
    ''' </summary>
    Private Sub DimCode_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DimCode.Leave
        If Trim(DimCode.Text) <> KalCodes(0, 2) And KalCodes(0, 2) <> "" Then
            KoinCode.Text = ""
            KoinPerig.Text = ""
        End If
        LoadKalDimos()
    End Sub
    ''' <summary>
    ''' DimCode is matched within KalCode (as DimSynd), with the same blank and not-found rules as
    ''' LoadPerPer.
    ''' </summary>
    Private Sub LoadKalDimos()
        Dim dbs As ADODB.Recordset

        dbs = New ADODB.Recordset
        If Trim(DimCode.Text) = "" Then
            DimPerig.Text = ""
            Exit Sub
        End If

        dbs.Open("Select DimPer From KalDimos" & " Where DimSynd='" & Replace(KalCode.Text, "'", "''") & "' And DimCode='" & Replace(DimCode.Text, "'", "''") & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
        If dbs.RecordCount > 0 Then
            DimPerig.Text = dbs.Fields(0).Value
        Else
            DimCode.Text = ""
            DimPerig.Text = ""
        End If
        dbs.Close()
        dbs = Nothing
    End Sub
    ''' <summary>
    ''' KoinCode is the last level of the chain, so nothing is cleared before its lookup.
    ''' </summary>
    Private Sub KoinCode_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles KoinCode.Leave
        LoadKalKoin()
    End Sub
End Class
