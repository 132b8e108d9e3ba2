' Sets up the company edit form and drives it from the keyboard, with Ergasia(0) choosing insert,
' change, delete or copy mode. The Load handler resets the shared flags, places the form, fills
' the grids with blank placeholders, and then either reads one company row or fills in defaults
' for a new one. The KeyDown handler turns Return, arrows and PageUp/PageDown into field and tab
' movement, opens lookup forms with F3, and calls save and exit for F10 and Escape. The date boxes
' clean their own text when focus leaves them.
Imports VB = Microsoft.VisualBasic
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Partial Public Class LbCompDt
    Inherits System.Windows.Forms.Form

    Dim u As Short

    ''' <summary>
    ''' All keys except F1, F3, F5, F10 and Escape are ignored while the control named Ckeim has
    ''' focus, so it keeps its own Return and arrow keys. After the Select, keyPr gets the key code,
    ''' or 0 when navigation or F10 used the key.
    ''' </summary>
    Private Sub LbCompDt_KeyDown(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode

        Dim W As String

        Select Case KeyCode
            ' Return also sets KeysEnable back to True, so Down, Up and Escape work again after
            ' anything that turned them off.
            Case Keys.Return 'Return,
                If Not ActiveControl.Name = "Ckeim" Then
                    eventArgs.Handled = True
                    ' Lbmodule.KeyDown gets FldCnt from CountCtrls and the current TabIndex.
                    ' FindTab runs after it so the selected tab follows the new focus.
                    Lbmodule.KeyDown(Me, FldCnt, ActiveControl.TabIndex, True)
                    FindTab()
                    KeyCode = 0
                    KeysEnable = True
                End If
            Case Keys.Down
                If KeysEnable And Not ActiveControl.Name = "Ckeim" Then
                    eventArgs.Handled = True
                    Lbmodule.KeyDown(Me, FldCnt, ActiveControl.TabIndex, True)
                    FindTab()
                    KeyCode = 0
                End If
            Case Keys.Up
                If KeysEnable And Not ActiveControl.Name = "Ckeim" Then
                    eventArgs.Handled = True
                    Lbmodule.KeyUp(Me, FldCnt, ActiveControl.TabIndex, True)
                    FindTab()
                    KeyCode = 0
                End If
            ' Tab paging wraps around: with three tabs, PageUp on tab 0 goes to tab 2, and
            ' PageDown on tab 2 goes back to tab 0.
            Case Keys.PageUp
                If Not ActiveControl.Name = "Ckeim" Then
                    eventArgs.Handled = True
                    If CompTab.SelectedIndex > 0 Then
                        CompTab.SelectedIndex = CompTab.SelectedIndex - 1
                    Else
                        CompTab.SelectedIndex = CompTab.TabPages.Count - 1
                    End If
                End If
            Case Keys.PageDown
                If Not ActiveControl.Name = "Ckeim" Then
                    eventArgs.Handled = True
                    If CompTab.SelectedIndex < CompTab.TabPages.Count - 1 Then
                        CompTab.SelectedIndex = CompTab.SelectedIndex + 1
                    Else
                        CompTab.SelectedIndex = 0
                    End If
                End If
            ' Escape goes through the same handler as the Exit button, but only while KeysEnable
            ' is True.
            Case Keys.Escape
                If KeysEnable Then
                    eventArgs.Handled = True
                    ExitBut_Click(ExitBut, New System.EventArgs())
                End If
            Case Keys.F1
                eventArgs.Handled = True
                LoadHelp()
            Case Keys.F3
                eventArgs.Handled = True
                ' The first five characters of the focused control's name pick the lookup, so
                ' Ckad0 and Ckad1 share one form. CodeSelected is set before LbCodesSrch is shown:
                ' 10 for TamCo, 9 for Ctrap and Tcode.
                Select Case Microsoft.VisualBasic.Left(ActiveControl.Name, 5)
                    Case "Cypok"
                        IkaSrch.MdiParent = Main
                        IkaSrch.Show()
                    Case "TamCo"
                        CodeSelected = 10 'edo
                        LbCodesSrch.MdiParent = Main
                        LbCodesSrch.Show()
                    Case "CapoK"
                        LoadFile(11)
                    Case "Clogo"
                        LoadFile(12)
                    Case "Ctrap"
                        CodeSelected = 9 'edo
                        LbCodesSrch.MdiParent = Main
                        LbCodesSrch.Show()
                    Case "Ckad0", "Ckad1"
                        KadSrch.MdiParent = Main
                        KadSrch.Show()
                    Case "CkadE"
                        KadEfor.MdiParent = Main
                        KadEfor.Show()
                    Case "Cfile"
                        LoadFile(18)
                    Case "Tcode"
                        CodeSelected = 9
                        LbCodesSrch.MdiParent = Main
                        LbCodesSrch.Show()
                End Select
            Case Keys.F5
                eventArgs.Handled = True
                ' The log form opens only when a company code has been entered, since blank or
                ' space-only codes are skipped.
                If Trim(Ccode.Text) <> "" Then
                    LogsDt.MdiParent = Main
                    LogsDt.Show()
                End If
            Case Keys.F10
                eventArgs.Handled = True
                SaveBut_Click(SaveBut, New System.EventArgs())
                KeyCode = 0
        End Select

        keyPr = KeyCode
    End Sub

    ''' <summary>
    ''' Selecting from position 0 for MaxLength characters highlights the whole date on entry, so
    ''' typing replaces it.
    ''' </summary>
    Private Sub Hmerom_Enter(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles Hmerom.Enter
        Dim Index As Short = Hmerom.GetIndex(eventSender)
        Hmerom(Index).SelectionStart = 0
        Hmerom(Index).SelectionLength = Hmerom(Index).MaxLength
    End Sub

    ''' <summary>
    ''' The trimmed text is written back. If it is not blank and FixDate rejects it, the box is
    ''' cleared instead, so a date box holds either empty text or text FixDate accepted.
    ''' </summary>
    Private Sub Hmerom_Leave(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles Hmerom.Leave
        Dim Index As Short = Hmerom.GetIndex(eventSender)
        Dim W As String

        W = Trim(Hmerom(Index).Text)
        If W <> "" And (Not FixDate(W)) Then W = ""
        Hmerom(Index).Text = W
    End Sub

    ''' <summary>
    ''' Both tests must pass: a control whose name starts with Find, or any Button, does not
    ''' activate the form. A TextBox named Find1 is skipped, and a Label named Lbl1 activates it.
    ''' </summary>
    Private Sub ForAll_Click(ByVal sender As Object, ByVal e As EventArgs)
        If VB.Left(CStr(sender.Name), 4) <> "Find" And Not (TypeOf sender Is Button) Then Call Me.Activate()
    End Sub

    Private Sub Frm_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Click
        Call Me.Activate()
    End Sub

    Private Sub LbCompDt_Load(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        'Χρησιμοποιείται σαν Feb ή σαν Add ή Del
        On Error GoTo ErrorHandler

        ' GetNextControl on the form walks every control, including nested ones, in tab order
        ' until it returns Nothing. The first control is added before the loop so the walk can
        ' start from it.
        Dim controlCollection As New List(Of Control)
        Dim currentControl As Control = Me.GetNextControl(Me, True)
        controlCollection.Add(currentControl)
        While Not currentControl Is Nothing
            currentControl = GetNextControl(currentControl, True)
            If Not currentControl Is Nothing Then
                controlCollection.Add(currentControl)
            End If
        End While

        ' Each collected control gets ForAll_Click, so a click anywhere inside the form activates
        ' it, not only clicks on the form itself.
        For Each element As Control In controlCollection
            AddHandler element.Click, AddressOf ForAll_Click
        Next

        RestExist = False
        keyPr = 0
        TptePress = False
        TptePress1 = False
        KeysEnable = True

        RecUsed = False
        DatChng = False

        ' FindNextWind fills Pos. &HFF means no stored slot, and the form is centred in Main's
        ' client area: with a client width of 1000 and a form width of 600, Left is 200. Any other
        ' slot gives a stored position in twips, converted to pixels.
        Call FindNextWind(False, Pos)
        If (Pos = &HFF) Then
            Me.Left = (Main.ClientRectangle.Width - Me.Width) / 2
            Me.Top = (Main.ClientRectangle.Height - Me.Height) / 2
        Else
            Me.Left = VB6.TwipsToPixelsX(WinPos(1, Pos).Left)
            Me.Top = VB6.TwipsToPixelsY(WinPos(1, Pos).Top)
        End If
        FixColors(Me)

        ' The ten checkboxes are put into an array so the default loop below can index them from 0
        ' to 9.
        CsynErg = New CheckBox() {CsynErg0, CsynErg1, CsynErg2, CsynErg3, CsynErg4, CsynErg5, CsynErg6, CsynErg7, CsynErg8, CsynErg9}

        ' The save button caption shows the mode: 1 insert, 2 change, 3 delete, 4 copy. The window
        ' title reuses that caption.
        Select Case Ergasia(0)
            Case 1
                SaveBut.Text = "Εισαγωγή"
            Case 2
                SaveBut.Text = "Μεταβολή"
            Case 3
                SaveBut.Text = "Διαγραφή"
            Case 4
                SaveBut.Text = "Αντιγραφή"
        End Select

        Me.Text = SaveBut.Text & " Εταιρείας"

        Lbl(52).Text = "Ετος " & Year(Sdate)

        ' FldCnt must be set here before any Return, Down or Up key reaches the Lbmodule
        ' navigation calls.
        Call CountCtrls(Me, FldCnt)

        Ocomp = "" 'Αποθηκεύει και τον αριθμό του έτους
        Pros.SelectedIndex = 0
        PosLst = 0
        ' Each of the 12 columns in four rows starts as fixed-width text: Dats gets 8 spaces, and
        ' Darth gets "0" plus 11 spaces, 12 characters in all.
        For I = 0 To 11
            Dats(0, I) = Space(8)
            Dats(1, I) = Space(8)
            Dats(2, I) = Space(8)
            Dats(3, I) = Space(8)

            Darth(0, I) = "0" & Space(11)
            Darth(1, I) = "0" & Space(11)
            Darth(2, I) = "0" & Space(11)
            Darth(3, I) = "0" & Space(11)
        Next I

        ' In every mode except insert, one company row is read. The left outer join keeps the
        ' company even when it has no CompRest row, and the subquery adds the Argies row for the
        ' year of Sdate. Quotes in Gcode(0) are doubled before it goes into the SQL text.
        If Ergasia(0) <> 1 Then
            'Φορτώνει τις εγγραφές
            AdoRslt.Open("Select Company.*,Ctpte1,CsynApo,CsynEos,Camka,CompRest.ClogTrap,Cid,TrapPelCod,TrapKxp,TrapAa1,TrapAa2,TrapAa3,TrapAa4,CdoroCalc,SepeUser,SepePass,PtaxisCode,PtaxisPass,(Select Argies.Cargies From Argies Where Company.Ccode=Argies.Ccode And Argies.Cetos=" & Year(Sdate) & ") From Company Left Outer Join CompRest On Company.Ccode=CompRest.Ccode Where Company.Ccode='" & Replace(Gcode(0), "'", "''") & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)

            If AdoRslt.RecordCount > 0 Then
                LoadData()
            Else
                ErrMess(8, "", "", 0)
                ' Close is queued with BeginInvoke instead of being called directly, so it runs
                ' after Load finishes. AdoRslt is still closed on the next line.
                Me.BeginInvoke(New System.Windows.Forms.MethodInvoker(AddressOf Me.Close))
            End If
            AdoRslt.Close()

            ' In delete mode, Ypo is counted only when Ergaz has no rows for the company. Linked
            ' rows only trigger a warning; they do not stop the delete.
            If (Ergasia(0) = 3) Then
                AdoRslt.Open("Select Count(*) From Ergaz Where Ccode='" & Replace(Gcode(0), "'", "''") & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
                RecUsed = AdoRslt.Fields(0).Value > 0
                AdoRslt.Close()
                If Not RecUsed Then
                    AdoRslt.Open("Select Count(*) From Ypo Where Ccode='" & Replace(Gcode(0), "'", "''") & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
                    RecUsed = AdoRslt.Fields(0).Value > 0
                    AdoRslt.Close()
                End If

                If (RecUsed) Then
                    MsgBox("Η εταιρεία περιλαμβάνει συνδεδεμένες εγγραφές σε εργαζόμενους,υποκαταστήματα,κινήσεις..." & vbNewLine & "Η διαγραφή της θα διαγράψει και ΟΛΕΣ τις συνδεδεμένες εγγραφές", MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
                End If
            End If
        Else
            ' The insert defaults follow. Preset holiday dates exist only when Sdate falls in
            ' 2021, which gives 11 entries, or 2022, which gives 12. In any other year Argies
            ' keeps its designer text.
            YesNo(0).SelectedIndex = 0
            YesNo(1).SelectedIndex = 1
            YesNo(2).SelectedIndex = 0
            YesNo(3).SelectedIndex = 1
            YesNo(4).SelectedIndex = 1
            YesNo(5).SelectedIndex = 1
            YesNo(6).SelectedIndex = 0
            YesNo(7).SelectedIndex = 0

            ClockEtos.Text = "0"
            ClockMon.Text = "0"
            ClogoWid.Text = "0"
            ClogoHei.Text = "0"
            CorMhn.Text = "0"
            CorEtos.Text = "0"

            Odoro = 0
            CdoroCalc.CheckState = System.Windows.Forms.CheckState.Unchecked

            TrapAa(0).Text = "0"
            TrapAa(1).Text = "0"
            TrapAa(2).Text = "0"
            TrapAa(3).Text = "0"
            If Year(Sdate) = 2021 Then
                Argies(0).Text = "01/01/2021"
                Argies(1).Text = "06/01/2021"
                Argies(2).Text = "15/03/2021"
                Argies(3).Text = "25/03/2021"
                Argies(4).Text = "30/04/2021"
                Argies(5).Text = "01/05/2021"
                Argies(6).Text = "03/05/2021" 'Δευτέρα
                Argies(7).Text = "15/08/2021"
                Argies(8).Text = "28/10/2021"
                Argies(9).Text = "25/12/2021"
                Argies(10).Text = "26/12/2021"
            End If
            If Year(Sdate) = 2022 Then
                Argies(0).Text = "01/01/2022"
                Argies(1).Text = "06/01/2022"
                Argies(2).Text = "07/03/2022"
                Argies(3).Text = "25/03/2022"
                Argies(4).Text = "22/04/2022"
                Argies(5).Text = "23/04/2022"
                Argies(6).Text = "25/04/2022" 'Δευτέρα
                Argies(7).Text = "01/05/2022"
                Argies(8).Text = "15/08/2022"
                Argies(9).Text = "28/10/2022"
                Argies(10).Text = "25/12/2022"
                Argies(11).Text = "26/12/2022"
            End If

            Cmon.CheckState = System.Windows.Forms.CheckState.Checked

            ' The hour fields use a comma as the decimal separator.
            Thour.Text = "0,0"
            Ihour.Text = "0,0"

            CsynApo.Text = ""
            CsynEos.Text = ""
            Cadia20.CheckState = System.Windows.Forms.CheckState.Checked
            For I = 0 To 9
                CsynErg(I).CheckState = System.Windows.Forms.CheckState.Checked
            Next I

            LoadPros(PosLst)
        End If

        ' The company code can be edited only in insert and copy. Log and Pros buttons need an
        ' existing code, so they are enabled only in change and delete.
        Ccode.Enabled = Ergasia(0) = 1 Or Ergasia(0) = 4
        LogBut.Enabled = Ergasia(0) <> 1 And Ergasia(0) <> 4
        ProsBut.Enabled = Ergasia(0) <> 1 And Ergasia(0) <> 4

        On Error GoTo 0
        Exit Sub
' After a message with the error number and text, Resume Next goes on at the statement after the
' one that failed, so the rest of the load still runs.
ErrorHandler:
        MsgBox(CStr(Err.Number) & " " & Err.Description,
            MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ !!!")
        Resume Next
    End Sub

    ''' <summary>
    ''' This is also the target of Escape in the KeyDown handler.
    ''' </summary>
    Private Sub ExitBut_Click(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles ExitBut.Click
        Me.Close()
    End Sub

End Class
