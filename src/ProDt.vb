' Edits one row of the Project table over the ADO connection MisCon, in the mode held in
' Ergasia(18): 1 inserts, 2 updates, 3 deletes and 4 inserts a copy under a new Pcode. For every
' mode but 1, Load reads the row whose key is packed in Gcode(18) and fills the fields on the two
' ProTab pages. The Leave handlers check typed codes against the Ika and Jobs tables, and
' SaveBut_Click builds one SQL statement and closes the form when it runs without error. F3 opens
' a search form and stores the key in KeyPr, so that Activated can pick up the chosen code from
' Gcode when the form gets focus back.
Imports ADODB
Imports VB = Microsoft.VisualBasic
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Partial Public Class ProDt
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Reads the Project row at load, and later the count of Oik rows that point at it; it is
    ''' opened and closed within each use.
    ''' </summary>
    Private AdoRslt As New ADODB.Recordset
    ''' <summary>
    ''' Shared by the Ika and Jobs lookups; once FormClosing sets it to Nothing, those lookups stop
    ''' early.
    ''' </summary>
    Private RstRslt As New ADODB.Recordset
    ''' <summary>
    ''' KeyPr holds the last key seen by ProDt_KeyDown, or 0 once that key has been fully handled;
    ''' FldCnt is filled by CountCtrls and passed to the Lbmodule navigation calls.
    ''' </summary>
    Dim KeyPr As Short, FldCnt As Short
    ''' <summary>
    ''' Window slot from FindNextWind; 255 means no slot, so the form is centred and no WinPos entry
    ''' is cleared on close.
    ''' </summary>
    Dim Pos As Byte
    ''' <summary>
    ''' True when Oik rows reference this project; it is set only in modes other than 1 and 4.
    ''' </summary>
    Dim RecUsed As Boolean

    Private Sub Aafm_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Aafm.Leave
        Dim Afm As String = Aafm.Text
        ' The True flag and the effect of CheckAfm on the text are decided inside CheckAfm.
        CheckAfm(Afm, True)
    End Sub
    Private Sub HlpImg_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles HlpImg.Click
        LoadHelp()
    End Sub
    Private Sub Pika_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Pika.Leave
        LoadIka()
    End Sub
    Private Sub Ccode_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ccode.Leave
        LoadFrmComp(Me, Ccode.Text, Cepon.Text)
        ' In insert mode a non-empty code is refused when LoadFrmComp leaves GlComp.Cactive at 0:
        ' message 50 is shown and both company fields are cleared.
        If GlComp.Cactive = 0 And Trim(Ccode.Text) <> "" And Ergasia(18) = 1 Then ErrMess(50, "", "", 0) : Ccode.Text = "" : Cepon.Text = ""
    End Sub
    Private Sub ProDt_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
        'Προσθέτει τις αλλαγές που δέχθηκε το πίνακα
        If Me.WindowState = FormWindowState.Minimized Then Exit Sub
        ' F3 stays in KeyPr only while a search form is open, so this branch runs when focus
        ' returns from it. The 5-letter prefix of the focused control picks which Gcode slot holds
        ' the chosen code.
        If KeyPr = Keys.F3 Then
            Select Case VB.Left(ActiveControl.Name, 5)
                Case "Ccode"
                    If Trim(Gcode(0)) <> "" Then Ccode.Text = Trim(Gcode(0)) : LoadFrmComp(Me, Ccode.Text, Cepon.Text)
                    Pcode.Focus()
                Case "Pika"
                    If Trim(Gcode(2)) <> "" Then Pika.Text = Trim(Gcode(2)) : LoadIka()
                    Podos.Focus()
                Case "Fcode"
                    ' The focused control is one element of the Fcode array, so GetIndex picks the
                    ' matching Fensima box to move to.
                    If Trim(Gcode(17)) <> "" Then Fcode(Me.Fcode.GetIndex(ActiveControl)).Text = Trim(Gcode(17))
                    Fensima(Me.Fcode.GetIndex(ActiveControl)).Focus()
            End Select
        End If
        ' KeyPr is 0 on first show and after Enter, arrows or F10, so focus then goes to the first
        ' enabled key field and page 0 is shown.
        If KeyPr = 0 Then
            If Ccode.Enabled Then
                Ccode.Focus()
            ElseIf Pcode.Enabled Then
                Pcode.Focus()
            Else
                Pper.Focus()
            End If
            ProTab.SelectedIndex = 0
            ' Called directly so that page 0 gets its focus logic even when the index was already
            ' 0 and no change event fires.
            ProTab_SelectedIndexChanged(ProTab, New System.EventArgs())
        End If
    End Sub
    Private Sub Find_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Find.Click
    Dim Index As Short
    Dim Tb As Object
    'Μεταφέρει την εστίαση στο Κωδικό που αντιστοιχεί στο Πλήκτρο
        With eventSender
            Tb = .name
            ' The button number is read from characters 5–6 of its name; e.g. "Find10" gives "10",
            ' which the Case below maps to Fcode(8), and "Find0" gives "0".
            Index = CType(Mid(Tb, 5, 2), Short)
        End With
        Select Case Index
            Case 0
                If Not Ccode.Enabled Then Exit Sub
                Ccode.Focus()
            Case 1
                Pika.Focus()
            Case 2 To 11
                Fcode(Index - 2).Focus()
        End Select
        ' Pretends F3 was pressed on the field just focused, which opens its search form and
        ' leaves KeyPr at F3 for Activated.
        ProDt_KeyDown(Me, New System.Windows.Forms.KeyEventArgs(Keys.F3))
    End Sub
    Private Sub ForAll_Click(ByVal sender As System.Object, _
            ByVal e As System.EventArgs)
        Dim Frm As System.Windows.Forms.Control
        Frm = (CType(sender, System.Windows.Forms.Control))
        ' A click on any control except buttons or controls whose names begin with "Find" brings
        ' this MDI child to the front.
        If VB.Left((sender.Name), 4) <> "Find" And Not TypeOf sender Is System.Windows.Forms.Button Then Me.Activate()
    End Sub
    Private Sub Frm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
                                       Handles MyBase.Click
        Me.Activate()
    End Sub
    Private Sub ProDt_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' With Resume Next below, each failing statement shows its error and loading goes on with
        ' the next one.
        On Error GoTo ERR_LOAD
        Dim I As Short

        ' Walks the whole tab order with GetNextControl to collect every control, so that each one
        ' can get the shared click handler.
        Dim x As List(Of System.Windows.Forms.Control) = New List(Of System.Windows.Forms.Control)
        Dim o As System.Windows.Forms.Control = Me.GetNextControl(Me, True)

        x.Add(o)
        While o IsNot Nothing
            o = Me.GetNextControl(o, True)
            If o IsNot Nothing Then x.Add(o)
        End While
        For Each c As System.Windows.Forms.Control In x
            AddHandler c.Click, AddressOf ForAll_Click
        Next

        KeyPr = 0
        RecUsed = False
        CompSel = False
        FindNextWind(False, Pos)
        If Pos = 255 Then
            ' No free slot, so the form is centred in the client area given by MainClWid and
            ' MainClHei.
            Me.Left = CInt((MainClWid - Me.Width) / 2)
            Me.Top = CInt((MainClHei - Me.Height) / 2)
        Else
            ' WinPos keeps twips, so the values are turned into pixels.
            Me.Left = VB6.TwipsToPixelsX(WinPos(1, Pos).Left)
            Me.Top = VB6.TwipsToPixelsY(WinPos(1, Pos).Top)
        End If
        FixColors(Me)
        ' The save button text names the mode, and the form title reuses it.
        Select Case Ergasia(18)
            Case 1 : SaveBut.Text = "Εισαγωγή"
            Case 2 : SaveBut.Text = "Μεταβολή"
            Case 3 : SaveBut.Text = "Διαγραφή"
            Case 4 : SaveBut.Text = "Αντιγραφή"
        End Select
        Me.Text = SaveBut.Text & " Οικοδομικού Εργου"
        CountCtrls(Me, FldCnt)
        ' A preset company in Scomp is put in and checked as if the user had typed it and left the
        ' field.
        If Scomp <> "" Then Ccode.Text = Scomp : Ccode_Leave(Ccode, New System.EventArgs())
        If Ergasia(18) <> 1 Then
            ' Gcode(18) packs the key as two 10-character parts: characters 1–10 are Ccode and
            ' 11–20 are Pcode, each trimmed. E.g. "C1" padded to 10 followed by "P7" gives
            ' Ccode='C1' and Pcode='P7'.
            AdoRslt.Open("Select * From Project Where Ccode='" & SqlTxt(Trim(Mid(Gcode(18), 1, 10))) & _
                    "' And Pcode='" & SqlTxt(Trim(Mid(Gcode(18), 11, 10))) & "'", MisCon, CursorTypeEnum.adOpenKeyset, _
                                                              LockTypeEnum.adLockReadOnly)
            If AdoRslt.RecordCount > 0 Then
                ' Fields are read by position, so the Project column order must match the column
                ' list used by the Insert in SaveBut_Click.
                Ccode.Text = Trim(AdoRslt.Fields(0).Value)
                LoadFrmComp(Me, Ccode.Text, Cepon.Text)
                ' In copy mode Pcode stays blank, so the user must enter the new key.
                If Ergasia(18) <> 4 Then Pcode.Text = Trim(AdoRslt.Fields(1).Value)
                Pper.Text = Trim(AdoRslt.Fields(2).Value)
                Plog.Text = Trim(AdoRslt.Fields(3).Value)
                PapdPer(0).Text = Trim(AdoRslt.Fields(4).Value)
                PapdPer(1).Text = Trim(AdoRslt.Fields(5).Value)
                Pamoe.Text = Trim(AdoRslt.Fields(6).Value)
                Pika.Text = Trim(AdoRslt.Fields(7).Value)
                LoadIka()
                Ppar.Text = Trim(AdoRslt.Fields(8).Value)
                Podos.Text = Trim(AdoRslt.Fields(9).Value)
                Ptk.Text = Trim(AdoRslt.Fields(10).Value)
                Ppolh.Text = Trim(AdoRslt.Fields(11).Value)

                Aepon.Text = Trim(AdoRslt.Fields(12).Value)
                Aonoma.Text = Trim(AdoRslt.Fields(13).Value)
                Apatera.Text = Trim(AdoRslt.Fields(14).Value)
                Aodos.Text = Trim(AdoRslt.Fields(15).Value)
                Atk.Text = Trim(AdoRslt.Fields(16).Value)
                Apolh.Text = Trim(AdoRslt.Fields(17).Value)
                Amhtroo.Text = Trim(AdoRslt.Fields(18).Value)
                Aafm.Text = Trim(AdoRslt.Fields(19).Value)
                For I = 0 To 9
                    Fcode(I).Text = Trim(Mid(AdoRslt.Fields(20).Value, (I * 4) + 1, 4))
                    ' Fcode_Leave runs before Fensima is filled and checked, so an unknown job
                    ' code is cleared and its amount is then forced to 0.
                    Fcode_Leave(Fcode(I), New System.EventArgs())
                    Fensima(I).Text = AdoRslt.Fields(21 + I).Value
                    Fensima_Leave(Fensima(I), New System.EventArgs())
                Next I
                PikaCode.Text = Trim(AdoRslt.Fields(31).Value)
                PikaPass.Text = Trim(AdoRslt.Fields(32).Value)
            Else
                ErrMess(8, "", "", 0)
                ' Close is deferred with BeginInvoke because the form is still inside its Load
                ' event.
                Me.BeginInvoke(New MethodInvoker(AddressOf Me.Close))
            End If
            AdoRslt.Close()
        Else
            For I = 0 To 9
                ' A new project starts with every amount at 0, matching what the Leave handlers
                ' force for empty codes.
                Fensima(I).Text = CStr(0)
            Next I
        End If
        ' The company can be chosen only when inserting with no preset company; the project code
        ' only when inserting or copying.
        Ccode.Enabled = ((Ergasia(18) = 1) And (Ccode.Text = ""))
        Cepon.Enabled = Ccode.Enabled
        Pcode.Enabled = ((Ergasia(18) = 1) Or (Ergasia(18) = 4))
        If Ergasia(18) <> 1 And Ergasia(18) <> 4 Then
            AdoRslt.Open("Select Count(*) From Oik Where Ccode='" & SqlTxt(Trim(Mid(Gcode(18), 1, 10))) & _
                                                            "' And Pcode='" & SqlTxt(Trim(Mid(Gcode(18), 11, 10))) & "'", MisCon, CursorTypeEnum.adOpenKeyset, _
                                                                            LockTypeEnum.adLockReadOnly)
            ' Any Oik row that uses this key marks the project as in use.
            RecUsed = (AdoRslt.Fields(0).Value > 0)
            AdoRslt.Close()
            ' In delete mode a project in use cannot be saved, so deleting is blocked; update mode
            ' keeps the button enabled.
            If RecUsed Then SaveBut.Enabled = (Ergasia(18) <> 3)
        End If
        On Error GoTo 0
        Exit Sub
ERR_LOAD:
        MsgBox(CStr(Err.Number) & " " & Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ !!!")
        Resume Next
    End Sub
    Private Sub ExitBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ExitBut.Click
        Me.Close()
    End Sub
    Private Sub ProDt_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Select Case KeyCode
            Case Keys.Enter 'Όπως το κάτω βέλος
                eventArgs.Handled = True
                ' Enter moves focus forward like Down; FindTab then turns to the page that holds
                ' the newly focused field.
                Lbmodule.KeyDown(Me, FldCnt, ActiveControl.TabIndex, True)
                FindTab()
                KeyCode = 0
            Case Keys.Down 'Μεταφορά εστίασης στο αμέσως επόμενο πεδίο
                eventArgs.Handled = True
                Lbmodule.KeyDown(Me, FldCnt, ActiveControl.TabIndex, True)
                FindTab()
                KeyCode = 0
            Case Keys.Up 'Μεταφορά εστίασης στο αμέσως προηγούμενο πεδίο
                eventArgs.Handled = True
                Lbmodule.KeyUp(Me, FldCnt, ActiveControl.TabIndex, True)
                FindTab()
                KeyCode = 0
            Case Keys.PageUp 'Αλλαγή Φύλλου Παραμέτρων
                eventArgs.Handled = True
                ' PageUp and PageDown wrap around, e.g. with two pages PageUp on page 0 goes to
                ' page 1.
                If ProTab.SelectedIndex > 0 Then
                    ProTab.SelectedIndex = ProTab.SelectedIndex - 1
                Else
                    ProTab.SelectedIndex = ProTab.TabPages.Count - 1
                End If
            Case Keys.PageDown 'Αλλαγή Φύλλου Παραμέτρων
                eventArgs.Handled = True
                If ProTab.SelectedIndex < ProTab.TabPages.Count - 1 Then
                    ProTab.SelectedIndex = ProTab.SelectedIndex + 1
                Else
                    ProTab.SelectedIndex = 0
                End If
            Case Keys.Escape
                eventArgs.Handled = True
                ExitBut_Click(ExitBut, New System.EventArgs())
            Case Keys.F1
                eventArgs.Handled = True
                LoadHelp()
            Case Keys.F3
                eventArgs.Handled = True
                ' The search form is chosen by the first four letters of the focused control's
                ' name; KeyPr keeps F3 so that Activated can take the chosen code when focus comes
                ' back.
                Dim ctl = VB.Left(ActiveControl.Name, 4)
                Select Case ctl
                    Case "Ccod" : LbCompSrch.MdiParent = Main : LbCompSrch.Show()
                    Case "Pika" : IkaSrch.MdiParent = Main : IkaSrch.Show()
                    Case "Fcod" : JobSrch.MdiParent = Main : JobSrch.Show()
                End Select
            Case Keys.F10
                eventArgs.Handled = True
                SaveBut_Click(SaveBut, New System.EventArgs())
                KeyCode = 0
        End Select
        ' Keys reset to 0 above are stored as 0, so Activated will not treat them as a pending
        ' search.
        KeyPr = KeyCode
    End Sub
    Private Sub ProDt_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Clears the window slot so that another form can use it.
        If Pos <> 255 Then WinPos(1, Pos).Top = 0 : WinPos(1, Pos).Left = 0
        CompSel = True
        AdoRslt = Nothing
        RstRslt = Nothing
    End Sub
    Private Sub SaveBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SaveBut.Click
        Dim CntSql As String, StrSQL As String
        Dim I As Byte, IsErr As Boolean
        ' Needed because F10 calls this method directly even when the button is disabled.
        If Not SaveBut.Enabled Then Exit Sub
        If Ergasia(18) <> 3 Then
            ' Every field checked here must be filled in before insert, copy or update, and either
            ' of the two PapdPer parts is enough. Delete skips these checks.
            If Trim(Ccode.Text) = "" Or Trim(Pcode.Text) = "" Or Trim(Pper.Text) = "" _
                     Or Trim(PapdPer(0).Text & PapdPer(1).Text) = "" Or Trim(Pika.Text) = "" _
                     Or Trim(Podos.Text) = "" Or Trim(Ppolh.Text) = "" Or Trim(Ptk.Text) = "" _
                     Or Trim(Pamoe.Text) = "" Or Trim(Ppar.Text) = "" _
                                              Or Trim(PikaCode.Text) = "" Or Trim(PikaPass.Text) = "" Then
                ErrMess(81, "", "", 0) : Exit Sub
            End If
            ' The A-fields are optional as a group, but once Aepon is given the address, TK, AFM
            ' and Amhtroo fields are required too.
            If Trim(Aepon.Text) <> "" And (Trim(Aodos.Text) = "" Or Trim(Apolh.Text) = "" Or Trim(Atk.Text) = "" Or Trim(Aafm.Text) = "" Or Trim(Amhtroo.Text) = "") Then ErrMess(82, "", "", 0) : Exit Sub
        End If
        CntSql = ""
        For I = 0 To 9
            ' Each code is padded with spaces to 4 characters, so the ten codes make the
            ' 40-character Faseis value read back at load; e.g. "AB" becomes "AB" plus two spaces.
            CntSql = CntSql & Fcode(I).Text & New String(CChar(" "), Len("    ") - Len(Fcode(I).Text))
        Next I
        IsErr = False
        On Error GoTo SAVE_ERR
        Select Case Ergasia(18)
            ' Copy uses the same Insert as a new record; the key comes from the Ccode and Pcode
            ' boxes, and the Pcode box was left empty at load in copy mode.
            Case 1, 4
                StrSQL = "Insert Into Project " & _
                        "(Ccode,Pcode,Pper,Plog,PapdPer1,PapdPer2,Pamoe,Pika,Ppar,Podos,Ptk,Ppolh,Aepon,Aonoma,Apatera,Aodos,Atk,Apolh,Amhtroo,Aafm,Faseis,Fensima0,Fensima1,Fensima2,Fensima3,Fensima4,Fensima5,Fensima6,Fensima7,Fensima8,Fensima9,PikaCode,PikaPass) Values ('" & _
                            SqlTxt(Ccode.Text) & "','" & SqlTxt(Pcode.Text) & "','" & _
                            SqlTxt(Pper.Text) & "','" & _
                            IIf(Trim(Plog.Text) <> "", SqlTxt(Plog.Text), " ") & "','" & _
                            IIf(Trim(PapdPer(0).Text) <> "", SqlTxt(PapdPer(0).Text), " ") & "','" & _
                            IIf(Trim(PapdPer(1).Text) <> "", SqlTxt(PapdPer(1).Text), " ") & "','" & _
                            SqlTxt(Pamoe.Text) & "','" & _
                            SqlTxt(Pika.Text) & "','" & _
                            SqlTxt(Ppar.Text) & "','" & _
                            SqlTxt(Podos.Text) & "','" & _
                            SqlTxt(Ptk.Text) & "','" & _
                            SqlTxt(Ppolh.Text) & "','" & _
                            IIf(Trim(Aepon.Text) <> "", SqlTxt(Aepon.Text), " ") & "','" & _
                            IIf(Trim(Aonoma.Text) <> "", SqlTxt(Aonoma.Text), " ") & "','" & _
                            IIf(Trim(Apatera.Text) <> "", SqlTxt(Apatera.Text), " ") & "','" & _
                            IIf(Trim(Aodos.Text) <> "", SqlTxt(Aodos.Text), " ") & "','" & _
                            IIf(Trim(Atk.Text) <> "", SqlTxt(Atk.Text), " ") & "','" & _
                            IIf(Trim(Apolh.Text) <> "", SqlTxt(Apolh.Text), " ") & "','" & _
                            IIf(Trim(Amhtroo.Text) <> "", SqlTxt(Amhtroo.Text), " ") & "','" & _
                            IIf(Trim(Aafm.Text) <> "", SqlTxt(Aafm.Text), " ") & "','" & _
                            SqlTxt(CntSql) & "'," & CStr(CDbl(Fensima(0).Text)) & "," & CStr(CDbl(Fensima(1).Text)) & "," & CStr(CDbl(Fensima(2).Text)) & "," & CStr(CDbl(Fensima(3).Text)) & "," & CStr(CDbl(Fensima(4).Text)) & "," & CStr(CDbl(Fensima(5).Text)) & "," & CStr(CDbl(Fensima(6).Text)) & "," & CStr(CDbl(Fensima(7).Text)) & "," & CStr(CDbl(Fensima(8).Text)) & "," & CStr(CDbl(Fensima(9).Text)) & ",'" & _
                            SqlTxt(PikaCode.Text) & "','" & SqlTxt(PikaPass.Text) & _
                            "')"
            Case 2
                ' Ccode and Pcode are not in the Set list, and the Where clause uses the key
                ' loaded from Gcode(18), so an update never changes the key.
                StrSQL = "Update Project Set " & _
                         "Pper='" & SqlTxt(Pper.Text) & "'," & _
                         "Plog='" & IIf(Trim(Plog.Text) <> "", SqlTxt(Plog.Text), " ") & "'," & _
                         "PapdPer1='" & IIf(Trim(PapdPer(0).Text) <> "", SqlTxt(PapdPer(0).Text), " ") & "'," & _
                         "PapdPer2='" & IIf(Trim(PapdPer(1).Text) <> "", SqlTxt(PapdPer(1).Text), " ") & "'," & _
                         "Pamoe='" & SqlTxt(Pamoe.Text) & "'," & _
                         "Pika='" & SqlTxt(Pika.Text) & "'," & _
                         "Ppar='" & SqlTxt(Ppar.Text) & "'," & _
                         "Podos='" & SqlTxt(Podos.Text) & "'," & _
                         "Ptk='" & SqlTxt(Ptk.Text) & "'," & _
                         "Ppolh='" & SqlTxt(Ppolh.Text) & "'," & _
                         "Aepon='" & IIf(Trim(Aepon.Text) <> "", SqlTxt(Aepon.Text), " ") & "'," & _
                         "Aonoma='" & IIf(Trim(Aonoma.Text) <> "", SqlTxt(Aonoma.Text), " ") & "'," & _
                         "Apatera='" & IIf(Trim(Apatera.Text) <> "", SqlTxt(Apatera.Text), " ") & "'," & _
                         "Aodos='" & IIf(Trim(Aodos.Text) <> "", SqlTxt(Aodos.Text), " ") & "'," & _
                         "Atk='" & IIf(Trim(Atk.Text) <> "", SqlTxt(Atk.Text), " ") & "'," & _
                         "Apolh='" & IIf(Trim(Apolh.Text) <> "", SqlTxt(Apolh.Text), " ") & "'," & _
                         "Amhtroo='" & IIf(Trim(Amhtroo.Text) <> "", SqlTxt(Amhtroo.Text), " ") & "'," & _
                         "Aafm='" & IIf(Trim(Aafm.Text) <> "", SqlTxt(Aafm.Text), " ") & "'," & _
                         "Faseis='" & SqlTxt(CntSql) & "'," & _
                         "Fensima0=" & CStr(CDbl(Fensima(0).Text)) & "," & _
                         "Fensima1=" & CStr(CDbl(Fensima(1).Text)) & "," & _
                         "Fensima2=" & CStr(CDbl(Fensima(2).Text)) & "," & _
                         "Fensima3=" & CStr(CDbl(Fensima(3).Text)) & "," & _
                         "Fensima4=" & CStr(CDbl(Fensima(4).Text)) & "," & _
                         "Fensima5=" & CStr(CDbl(Fensima(5).Text)) & "," & _
                         "Fensima6=" & CStr(CDbl(Fensima(6).Text)) & "," & _
                         "Fensima7=" & CStr(CDbl(Fensima(7).Text)) & "," & _
                         "Fensima8=" & CStr(CDbl(Fensima(8).Text)) & "," & _
                         "Fensima9=" & CStr(CDbl(Fensima(9).Text)) & "," & _
                         "PikaCode='" & SqlTxt(PikaCode.Text) & "'," & _
                         "PikaPass='" & SqlTxt(PikaPass.Text) & _
                         "' Where Ccode='" & SqlTxt(Trim(Mid(Gcode(18), 1, 10))) & _
                          "' And Pcode='" & SqlTxt(Trim(Mid(Gcode(18), 11, 10))) & "'"
            Case 3
                ' The delete targets the key from Gcode(18), not the text boxes.
                StrSQL = "Delete From Project Where Ccode='" & SqlTxt(Trim(Mid(Gcode(18), 1, 10))) & _
                          "' And Pcode='" & SqlTxt(Trim(Mid(Gcode(18), 11, 10))) & "'"
        End Select
        MisCon.Execute(StrSQL, , CommandTypeEnum.adCmdText)
        On Error GoTo 0 'Ακύρωση προγράμματος διαχείρησης του error
        ' IsErr is set only by the handler below, so the form stays open after a failed save and
        ' the user can correct the data.
        If Not IsErr Then Me.Close()
        Exit Sub
SAVE_ERR:
        ' For error -2147217900, ErrMess(7) is shown. For any other error the message is
        ' shown. In both cases IsErr keeps the form open.
        If Err.Number = -2147217900 Then ErrMess(7, "", "", 0) Else MsgBox(CStr(Err.Number) & " " & Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ !!!")
        IsErr = True
        ' Resume Next goes back to the statement after the one that failed.
        Resume Next
    End Sub
    Private Sub LoadIka()
        ' Stops the lookup once FormClosing has set the recordset to Nothing, for example when a
        ' Leave event fires while the form is closing.
        If IsNothing(RstRslt) Then Exit Sub
        If Trim(Pika.Text) = "" Then
            Pikaper.Text = ""
        Else
            RstRslt.Open("Select Iper From Ika Where Icode='" & SqlTxt(Pika.Text) & "'", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
            If RstRslt.RecordCount > 0 Then
                Pikaper.Text = RstRslt.Fields(0).Value
            Else
                ' An unknown code is cleared together with its description, so only codes found in
                ' Ika stay in the field.
                Pika.Text = "" : Pikaper.Text = ""
            End If
            RstRslt.Close()
        End If
    End Sub
    Private Sub ProTab_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ProTab.SelectedIndexChanged
        Static LastFr As Short = ProTab.SelectedIndex
        Select Case ProTab.SelectedIndex
            Case 0 'Εργα
                ' Page 0 holds TabIndex 0–21; focus is moved only when it is not already on that
                ' page. The field chosen follows the same rules as the Enabled settings in Load.
                If Not (ActiveControl.TabIndex >= 0 And ActiveControl.TabIndex <= 21) Then
                    Select Case Ergasia(18)
                        Case 1
                            If Scomp = "" Then
                                Ccode.Focus()
                            Else
                                Pcode.Focus()
                            End If
                        Case 4, 5 : Pcode.Focus()
                        Case Else : Pper.Focus()
                    End Select
                End If
            Case 1 'Ημερομίσθια
                ' Page 1 holds TabIndex 22–41, the job codes and amounts.
                If Not (ActiveControl.TabIndex >= 22 And ActiveControl.TabIndex <= 41) Then Fcode(0).Focus()
        End Select
        LastFr = ProTab.SelectedIndex
    End Sub
    Private Sub FindTab()
        ' Uses the same TabIndex ranges as ProTab_SelectedIndexChanged to show the page of the
        ' focused control; other TabIndex values leave the page as it is.
        Dim CndTabInd As Integer = ActiveControl.TabIndex

        If CndTabInd >= 0 AndAlso CndTabInd <= 21 Then
            ProTab.SelectedIndex = 0
        ElseIf CndTabInd >= 22 AndAlso CndTabInd <= 41 Then
            ProTab.SelectedIndex = 1
        End If
    End Sub
    Private Sub Fensima_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Fensima.Enter
        Dim Index As Short = Fensima.GetIndex(eventSender)
        ' Selects the whole amount so that typing replaces it.
        Fensima(Index).SelectionStart = 0 : Fensima(Index).SelectionLength = Fensima(Index).MaxLength
    End Sub
    Private Sub Fensima_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Fensima.Leave
        Dim Index As Short = Fensima.GetIndex(eventSender)
        FixNumTxt(Fensima(Index), 0, True)
        ' An amount without a job code is reset to 0.
        If Trim(Fcode(Index).Text) = "" Then Fensima(Index).Text = "0"
    End Sub
    Private Sub Fcode_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Fcode.Leave
        If IsNothing(RstRslt) Then Exit Sub
        Dim Index As Short = Fcode.GetIndex(eventSender)
        If Fcode(Index).Text <> "" Then
            ' Looks up the job description; an unknown code is cleared together with its
            ' description.
            RstRslt.Open("Select Jper From Jobs Where Jcode='" & SqlTxt(Fcode(Index).Text) & "'", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
            If RstRslt.RecordCount > 0 Then
                Fper(Index).Text = RstRslt.Fields(0).Value
            Else
                Fcode(Index).Text = "" : Fper(Index).Text = ""
            End If
            RstRslt.Close()
        Else
            Fper(Index).Text = ""
        End If
        If Trim(Fcode(Index).Text) = "" Then Fensima(Index).Text = "0"
    End Sub
    Private Sub LoadHelp()
        HlpFlName = "ProDt"
        HlpScrName = "Διαχείριση Οικοδομικών Εργων"
        ' MasterCode opens the help editor and otherwise the viewer, as an MDI child of Main, for
        ' the help named just above.
        If MasterCode Then
            HelpEdit.MdiParent = Main
            HelpEdit.Show()
        Else
            HelpShow.MdiParent = Main
            HelpShow.Show()
        End If
    End Sub
    Private Function SqlTxt(ByVal Txt As String) As String
        ' Doubles each single quote so that text can sit inside a quoted SQL literal; e.g. a'b
        ' becomes a''b.
        Return Replace(Txt, "'", "''")
    End Function
End Class
