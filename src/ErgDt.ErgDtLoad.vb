' Drives the form for one employee record in five modes held in Ergasia(11): insert, update,
' delete and two copy modes. The load handler sets up shared flags, places the window, labels the
' form by mode and by the year and month of Sdate, fills defaults, then loads the stored row and
' sets which controls are enabled. The exit button clears child-table rows for an unsaved insert.
' The closing handler asks before discarding changes and closes the dependent child forms. Saving
' validates, checks that the stored row has not changed since it was read, saves, and writes the
' free text file.
Imports Microsoft.VisualBasic.Compatibility
Imports ADODB

Partial Public Class ErgDt
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Order matters: defaults are filled first and the stored record is loaded over them, so in
    ''' update, delete and copy modes the loaded values win.
    ''' </summary>
    Private Sub ErgDt_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim i As Short

        ' Each failing step shows its number and text, and Resume Next continues, so the form can
        ' open with only part of its setup done.
        On Error GoTo ErrPr

        KeysEnabled = True 'enable hot keys
        CompSel = False    'don't allow 2nd instance
        RecUsed = False
        IndexNo = 0
        PosExist = False 'to break Lost Focus event
        Orario = ""
        Oscode = ""
        DatChng = False

        'assign textboxes arrays
        EkadEid = New TextBox() {EkadEid0, EkadEid1, EkadEid2}
        EkadEidLekt = New Label() {EkadEidLekt0, EkadEidLekt1, EkadEidLekt2}

        'position windows
        FindNextWind(False, Pos)
        ' Pos comes back as 255 when FindNextWind gives no stored slot, and the form is centred.
        ' For example, a 1000 px client and a 600 px form give Left = 200. Otherwise it uses the
        ' slot's saved twip coordinates.
        If Pos = 255 Then
            Me.Left = VB6.TwipsToPixelsX((VB6.PixelsToTwipsX(Main.ClientRectangle.Width) - VB6.PixelsToTwipsX(Me.Width)) / 2)
            Me.Top = VB6.TwipsToPixelsY((VB6.PixelsToTwipsY(Main.ClientRectangle.Height) - VB6.PixelsToTwipsY(Me.Height)) / 2)
        Else
            Me.Left = CInt(VB6.TwipsToPixelsX(CDbl(WinPos(1, Pos).Left)))
            Me.Top = CInt(VB6.TwipsToPixelsY(CDbl(WinPos(1, Pos).Top)))
        End If

        Call FixColors(Me)

        Select Case Ergasia(11)
            Case 1 'Insert
                SaveBut.Text = "Εισαγωγή" : MsgBox("Δυνατότητα αντιγραφής στοιχείων του εργαζόμενου από το ΙΚΑ με χρήση του ΑΜΚΑ ή ΑΦΜ και του πλήκτρου 'AMA-IKA'", MsgBoxStyle.Information, "Εισαγωγή Εργαζόμενου")
            Case 2 'Update
                SaveBut.Text = "Μεταβολή"
            Case 3 'Delete
                SaveBut.Text = "Διαγραφή"
            Case 4, 5 'copy 
                SaveBut.Text = "Αντιγραφή"
        End Select
        Me.Text = SaveBut.Text & " Εργαζόμενου"

        Call CountCtrls(Me, FldCnt)

        'calcul patterns
        Epids = New String("0"c, 30) 'clean string
        ' From September 2010 on, such as Sdate in 2010-09, the five labels show the newer rates.
        ' From October 2021 on, label 86 reads 2,20 instead of 1,80.
        If Year(Sdate) > 2010 Or (Year(Sdate) = 2010 And Month(Sdate) >= 9) Then
            '3 calcul patterns
            Lbl(75).Text = "Υπερεργασία 1,20:"
            Lbl(76).Text = "Υπερωρία 1,20:"
            Lbl(77).Text = "Υπερωρία 1,40:"
            Lbl(85).Text = "Υπερωρία 1,60:"
            If Year(Sdate) > 2021 Or (Year(Sdate) = 2021 And Month(Sdate) >= 10) Then
                Lbl(86).Text = "Υπερωρία 2,20:"
            Else : Lbl(86).Text = "Υπερωρία 1,80:"
            End If
        End If

        ' From 2015 on this replaces the label set just above and lets Phours(1) be edited.
        If Not Year(Sdate) < 2015 Then
            Lbl(76).Text = "Επιπλέον Ωρες:"
            Phours(1).ReadOnly = False
        End If

        'default company costs
        If Ergasia(11) = 1 Then EcostCod(0).Text = "0001" : Call LoadCost(0) : EcostPos(0).Text = "100,00"

        ' Clears all twelve slots, indexes 0 to 11, of both arrays.
        For i = 0 To 11
            TamCods(i) = ""     'codes
            TamAriMhtr(i) = ""  'ari.mhtrwou
        Next i

        'set combo default values
        Eaitia.SelectedIndex = 0
        Osymb = "" : OcalcType = 0 : Oplhres = 1 : Ofull = 1
        EwrkArg.CheckState = CheckState.Unchecked
        EoikoKat.SelectedIndex = 0
        Egenos.SelectedIndex = 0
        Eoikodom.SelectedIndex = 0
        Ekyliom.SelectedIndex = 0
        EapolTyp.SelectedIndex = 0
        EypalOrom.SelectedIndex = 1
        EyperCalc.SelectedIndex = 0
        EorioAsf.SelectedIndex = 0
        EeisfTekm.SelectedIndex = 0
        EamoibTekm.SelectedIndex = 0
        Eepox.SelectedIndex = 0 : Eeee.SelectedIndex = 0 : Emee.SelectedIndex = 0
        EcalcType.SelectedIndex = 0
        Eprosayx.SelectedIndex = 1 : Eekath.SelectedIndex = 2 : Eplhres.SelectedIndex = 1 : Efull.SelectedIndex = 1
        Etsmede.SelectedIndex = 0
        Eweek.SelectedIndex = 0
        Ehours.SelectedIndex = 0
        EactSymb.SelectedIndex = 1 : Echild.SelectedIndex = 1

        Etekna.Text = "0"
        Etriet.Text = "0"
        EasfHm.Text = "0"
        EasfKlash.Text = "0"
        Eklash.Text = "0,00"

        EstEt.Text = "0"
        EendEt.Text = "0"
        EstMhn.Text = "0"
        EendMhn.Text = "0"
        Emin.Text = "0"
        Emax.Text = "0"

        Eergz(0).Text = "0"
        Eergz(1).Text = "0"
        Eergz(2).Text = "0"
        Eergz(3).Text = "0"
        Eergo(0).Text = "0"
        Eergo(1).Text = "0"
        Eergo(2).Text = "0"
        Eergo(3).Text = "0"
        Egdbr.CheckState = CheckState.Checked

        EstProg.Text = ""
        EendProg.Text = ""
        EorMhn.Text = "0"
        EorEtos.Text = "0"
        EsynErg.CheckState = CheckState.Checked
        EgenProyp.Text = "0"
        EapolProyp.Text = "0"
        EkladProyp.Text = "0"
        EsumDays.Text = "0"
        Emk.Text = "0"
        Pdays.Text = "0"

        Efmy.SelectedIndex = 1 : Eapd.SelectedIndex = 1 : Efor.SelectedIndex = 2 'form type
        Eorism.SelectedIndex = 0 : EeisfAll.SelectedIndex = 0

        EergTyp.SelectedIndex = 0 : Emoto.Text = "" : Eown.CheckState = CheckState.Unchecked
        EapodType(0).SelectedIndex = 0 : EapodType(1).SelectedIndex = 0
        Exart.SelectedIndex = 0 : Exora.SelectedIndex = 0

        Eship.Text = ""

        'set hour textboxes to 0 value
        EsyntFmy_Leave(EsyntFmy, New System.EventArgs())
        EepidAxia_Leave(EepidAxia, New System.EventArgs())
        EyperTekm_Leave(EyperTekm, New System.EventArgs())
        Eprokat_Leave(Eprokat, New System.EventArgs())
        Phmeres_Leave(Phmeres, New System.EventArgs())
        Phour_Leave(Phour, New System.EventArgs())

        ' Only indexes 0 to 11 do anything. Four EcostPos and PhoursSyn boxes, five EepidPoso
        ' boxes and twelve Phours and Ptakt pairs get touched; passes 12 to 15 skip every branch.
        For i = 0 To 15
            If i <= 3 Then Call EcostPos_Leave(EcostPos(i), New System.EventArgs()) : Call PhoursSyn_Leave(PhoursSyn(i), New System.EventArgs())
            If i <= 4 Then Call EepidPoso_Leave(EepidPoso(i), New System.EventArgs())
            If i <= 11 Then Call Phours_Leave(Phours(i), New System.EventArgs()) : Ptakt(i).CheckState = CheckState.Checked
        Next

        'check working mode
        If Ergasia(11) <> 1 Then  'if not insert mode
            Ogcode = Gcode(11)
            ' The key is split from Gcode(11): characters 1 to 10 are the Ccode value and 11 to 20
            ' the Ecode value. Both are trimmed and have single quotes doubled.
            AdoRslt.Open("Select * From Ergaz Where Ccode='" & Replace(Trim(Mid(Gcode(11), 1, 10)), "'", "''") & "' And Ecode='" & Replace(Trim(Mid(Gcode(11), 11, 10)), "'", "''") & "'", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
            ' When no row matches, BeginInvoke queues Close so it runs after Load has returned.
            If AdoRslt.RecordCount > 0 Then LoadData() Else Call ErrMess(8, "", "", 0) : Me.BeginInvoke(New System.Windows.Forms.MethodInvoker(AddressOf Me.Close))
            AdoRslt.Close()

            Oplhres = Eplhres.SelectedIndex
            Ofull = Efull.SelectedIndex
            Osymb = Escode.Text & Espin.Text

            If Ergasia(11) = 3 Then 'kins
                ' Only in delete mode, RecUsed becomes true when Kins holds at least one row for
                ' this key.
                AdoRslt.Open("Select Count(*) From Kins Where Ccode='" & Replace(Trim(Mid(Gcode(11), 1, 10)), "'", "''") & "' And Ecode='" & Replace(Trim(Mid(Gcode(11), 11, 10)), "'", "''") & "'", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
                RecUsed = (AdoRslt.Fields(0).Value > 0)
                AdoRslt.Close()
            End If

        End If

        ' RecUsed is set here only in delete mode, so this disables SaveBut when Kins rows use the
        ' key.
        If RecUsed Then SaveBut.Enabled = (Ergasia(11) <> 3)

        If Scomp <> "" Then
            Ccode.Text = Scomp
            Call LoadFrmComp(Me, Ccode.Text, Cepon.Text)
            Call Ccode_Leave(Ccode, New System.EventArgs())
            If Ergasia(11) = 1 Then Ekad.Text = GlComp.Ckad(0)
        End If

        ' The company code can be typed only in insert or the second copy mode, and only while no
        ' company was preset from Scomp.
        Ccode.Enabled = (Ergasia(11) = 1 Or Ergasia(11) = 5) And Ccode.Text = ""
        Cepon.Enabled = Ccode.Enabled

        Ecode.Enabled = (Ergasia(11) = 1 Or Ergasia(11) = 4 Or Ergasia(11) = 5)

        ApodBut.Enabled = (Ergasia(11) = 2)
        DatesBut.Enabled = (Ergasia(11) = 2)
        DanBut.Enabled = (Ergasia(11) = 2)
        MiktaBut.Enabled = (Ergasia(11) = 2)
        KathBut.Enabled = (Ergasia(11) = 2)

        KodBut.Enabled = (Ergasia(11) = 1 Or Ergasia(11) = 4 Or Ergasia(11) = 5) And Trim(Ccode.Text) <> ""

        Lbl(105).Visible = Appl.Quanetia : Eentoli.Visible = Appl.Quanetia

        Efor.Enabled = (Year(Sdate) <= 2011 Or MasterCode)

        ' Selects the Etos entry equal to the year of Sdate. If no entry matches, the selection is
        ' left unchanged.
        If Ergasia(11) = 2 Then
            Dim j As Short = Etos.Items.Count()
            For i = 0 To j - 1
                If CDbl(VB6.GetItemString(Etos, i)) = Year(Sdate) Then Etos.SelectedIndex = i : Exit For
            Next i
        End If

        KeyPr = 0
        Ekeim.Text = ""
        If Trim(Ccode.Text) <> "" And Trim(Ecode.Text) <> "" Then
            FixCodes()
            If Dir(My.Application.Info.DirectoryPath & "\ErgTxt\" & ComCode & ErgCode) <> "" Then
                Ekeim.LoadFile(My.Application.Info.DirectoryPath & "\ErgTxt\" & ComCode & ErgCode, RichTextBoxStreamType.RichText)
            End If
        End If

        WebBr.Width = VB6.TwipsToPixelsX(200)
        WebBr.Height = VB6.TwipsToPixelsY(200)

        On Error GoTo 0
        Exit Sub
ErrPr:
        MsgBox(Err.Number & " " & Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ !!!") : Resume Next
    End Sub
    Private Sub ExitBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ExitBut.Click
        Dim SQLStr$

        ' Only in insert mode with both codes filled, this removes any rows the six child tables
        ' hold for the typed key before closing. The codes are not trimmed here, unlike in Load.
        If Ergasia(11) = 1 And Trim(Ecode.Text) <> "" And Trim(Ccode.Text) <> "" Then
            'Delete all child records
            SQLStr = "Delete From ErgDan Where Ccode='" & Replace(Ccode.Text, "'", "''") & "' And Ecode='" & Replace(Ecode.Text, "'", "''") & "'"
            ' adCmdText runs the string as plain SQL text.
            MisCon.Execute(SQLStr, , ADODB.CommandTypeEnum.adCmdText)
            SQLStr = "Delete From ErgDates Where Ccode='" & Replace(Ccode.Text, "'", "''") & "' And Ecode='" & Replace(Ecode.Text, "'", "''") & "'"
            MisCon.Execute(SQLStr, , ADODB.CommandTypeEnum.adCmdText)
            SQLStr = "Delete From ErgPlhr Where Ccode='" & Replace(Ccode.Text, "'", "''") & "' And Ecode='" & Replace(Ecode.Text, "'", "''") & "'"
            MisCon.Execute(SQLStr, , ADODB.CommandTypeEnum.adCmdText)
            SQLStr = "Delete From ErgIst Where Ccode='" & Replace(Ccode.Text, "'", "''") & "' And Ecode='" & Replace(Ecode.Text, "'", "''") & "'"
            MisCon.Execute(SQLStr, , ADODB.CommandTypeEnum.adCmdText)
            SQLStr = "Delete From ErgAuto Where Ccode='" & Replace(Ccode.Text, "'", "''") & "' And Ecode='" & Replace(Ecode.Text, "'", "''") & "'"
            MisCon.Execute(SQLStr, , ADODB.CommandTypeEnum.adCmdText)
            SQLStr = "Delete From ErgRest Where Ccode='" & Replace(Ccode.Text, "'", "''") & "' And Ecode='" & Replace(Ecode.Text, "'", "''") & "'"
            MisCon.Execute(SQLStr, , ADODB.CommandTypeEnum.adCmdText)
        End If

        Me.Close()
    End Sub
    Private Sub ErgDt_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Under Mono, Main's close raises this again on the form ErgSrch's closing has closed.
        If IsDisposed Then Exit Sub
        ' The timer state is kept so that a cancelled close can turn it back on exactly as it was.
        Dim TmrOn As Boolean = Tmr.Enabled
        Tmr.Enabled = False

        If DatChng = True Then
            ' DefaultButton2 makes No the default answer. No cancels the close and restores the
            ' timer.
            If MsgBox("Πιθανόν έγιναν αλλαγές στην εγγραφή.Θέλετε να κλείσετε την εργασία;", MsgBoxStyle.Information Or MsgBoxStyle.YesNo Or MsgBoxStyle.DefaultButton2, "ΠΡΟΣΟΧΗ") = MsgBoxResult.No Then eventArgs.Cancel = True : Tmr.Enabled = TmrOn : Exit Sub
        End If

        If Pos <> 255 Then
            ' Zeroes the stored coordinates of the slot this form used.
            WinPos(1, Pos).Top = 0
            WinPos(1, Pos).Left = 0
        End If

        ' Set back to True on close, the opposite of the False that Load sets.
        CompSel = True

        ErgRest.Close()
        ' Each search form is always closed. Each matching detail form is closed only when its
        ' Ergasia slot is non-zero.
        ErgAdiaSrch.Close() : If Ergasia(26) <> 0 Then ErgAdiaDt.Close()
        ErgApodSrch.Close() : If Ergasia(13) <> 0 Then ErgApodDt.Close()
        ErgDatesSrch.Close() : If Ergasia(14) <> 0 Then ErgDatesDt.Close()
        ErgDanSrch.Close() : If Ergasia(15) <> 0 Then ErgDanDt.Close()
        ErgAutoSrch.Close() : If Ergasia(25) <> 0 Then ErgAutoDt.Close()
        Main.StbarArray(0).Items(2).Text = ""
        RecNos = Nothing

        ' KinRslt is closed only in update mode; both recordset references are released in every
        ' mode.
        If Ergasia(11) = 2 Then KinRslt.Close()

        RstRslt = Nothing
        KinRslt = Nothing
    End Sub


    Private Sub PrevBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles PrevBut.Click
        Call GetErgaz(False)
    End Sub

    Private Sub PrtBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles PrtBut.Click
        Dim Prn As New Microsoft.VisualBasic.PowerPacks.Printing.Compatibility.VB6.Printer

        On Error GoTo ErrPr

        ComDlgPrint.PrinterSettings.DefaultPageSettings.Landscape = True

        ' Cancelling the dialog shows a message and prints nothing.
        If ComDlgPrint.ShowDialog() = Windows.Forms.DialogResult.Cancel Then
            MsgBox("Λάθος εκτύπωσης: Η ενέργεια ακυρώθηκε.", MsgBoxStyle.Exclamation, "Πρόβλημα Εκτύπωσης") : Exit Sub
        End If

        Prn.Copies = ComDlgPrint.PrinterSettings.Copies
        Prn.CurrentX = 1
        Prn.Font = VB6.FontChangeName(Prn.Font, "Courier New")
        Prn.FontSize = 10

        PrintForm1.PrinterSettings = ComDlgPrint.PrinterSettings
        ' Prints the form's client area with the settings chosen in the dialog, in landscape.
        Call PrintForm1.Print(Me, Microsoft.VisualBasic.PowerPacks.Printing.PrintForm.PrintOption.CompatibleModeClientAreaOnly)

        On Error GoTo 0
        Exit Sub
ErrPr:
        ' Any print error shows its text and ends the handler without retrying.
        MsgBox(Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ") : Exit Sub
    End Sub

    Private Sub RestBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles RestBut.Click
        ErgRest.MdiParent = Main
        ErgRest.Show()
    End Sub


    Private Sub SaveBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SaveBut.Click
        Dim RunErr As Boolean = False
        Dim KillForm As Boolean = False

        If SaveBut.Enabled = False Then Exit Sub

        ' This only warns; the save still goes on.
        If EkadEid0.Text <> OkadEid And Ergasia(11) = 2 Then
            MsgBox("Πρέπει να αλλάξετε την ειδικότητα και στα ηλεκτρονικά στοιχεία του εργαζόμενου", MsgBoxStyle.Information, "ΠΡΟΣΟΧΗ")
        End If

        If Ergasia(11) <> 3 Then 'on edit
            ' Delete mode skips field validation.
            If Not RecordOk() Then Exit Sub
        End If

        ' Cleared after validation so the Close at the end does not ask about unsaved changes.
        DatChng = False

        If Ergasia(11) = 2 Or Ergasia(11) = 3 Then
            ' Concurrency check for update and delete: LastUpd, kept when the record was read,
            ' must still equal the stored value. AndAlso keeps a missing row from reaching the
            ' field read. RunErr skips SaveData only; the text file is still written and the form
            ' still closes.
            AdoRslt.Open("Select LastUpd From Ergaz Where Ccode='" & Replace(Ccode.Text, "'", "''") & "' And Ecode='" & Replace(Ecode.Text, "'", "''") & "'", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
            If AdoRslt.RecordCount <= 0 Then ErrMess(8, "", "", 0) : RunErr = True
            If Not RunErr AndAlso LastUpd <> AdoRslt.Fields(0).Value Then ErrMess(12, "", "", 0) : RunErr = True 'your record has change
            AdoRslt.Close()
        End If

        ' Shows message 79 when Edaskal is at index 1; it does not stop the save.
        If Edaskal.SelectedIndex = 1 Then ErrMess(79, "", "", 0)

        On Error GoTo ErrPr

        If Not RunErr Then Call SaveData()

        'save routine text
        If Dir(My.Application.Info.DirectoryPath & "\ErgTxt", vbDirectory) = "" Then MkDir(My.Application.Info.DirectoryPath & "\ErgTxt")
        Call FixCodes()
        IO.File.WriteAllText(My.Application.Info.DirectoryPath & "\ErgTxt\" & ComCode & ErgCode, KeimDt.KeimRtf(Ekeim))

        On Error GoTo 0

        ' KillForm is set only by the handler below, and it keeps the form open.
        If Not KillForm Then Me.Close()
        Exit Sub
ErrPr:
        ' After message 7 for this error number the form stays open, its changes still unsaved;
        ' other errors show their number and text. Resume Next continues either way.
        If Err.Number = -2147217900 Then ErrMess(7, "", "", 0) : KillForm = True : DatChng = True Else MsgBox(Err.Number & " " & Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ !!!")
        Resume Next

    End Sub
End Class
