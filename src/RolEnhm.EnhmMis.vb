' Reads a time-clock import file for the company in Ccode and the year and month in Etos/Mon, then
' either passes the records to EnhmData or prints them. Load fills in the defaults. F10 or the
' toolbar sets Ergasia and calls EnhmMis. EnhmMis checks the lock periods, reads the import
' settings from the Import row with Iaa=1, and pre-scans the file to size Recs and find LineLen.
' ReadAsc or ReadDelim then fills Recs. The F3 search works across two handlers: KeyDown opens
' ErgSrch, and Activated copies the result from Gcode(11) back once the form is active again.
Imports ADODB
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Partial Public Class RolEnhm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' For Ecode(0) and Ecode(1), the code is looked up in Ergaz, keeping only rows with a matching
    ''' ErgDates entry whose Dapol is blank or starts with a yyyyMM at or after the Sdate month. A
    ''' hit fills Eepon with the two returned columns; a miss clears both boxes.
    ''' </summary>
    Private Sub Ecode_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ecode.Leave
        Dim eIndex As Short = Ecode.GetIndex(eventSender)
        Select Case eIndex
            Case 0, 1
                If Trim(Ecode(eIndex).Text) <> "" Then
                    Dim Cmd As New ADODB.Command
                    Cmd.ActiveConnection = MisCon
                    Cmd.CommandText = "Select Eepon,Eonoma From Ergaz Where Eoikodom=0 And Ekyliom=0 And EypalOrom<=2 " &
                       "And Exists (Select Dapol From ErgDates Where ErgDates.Ccode=Ergaz.Ccode And ErgDates.Ecode=Ergaz.Ecode " &
                       "And (Rtrim(Dapol)='' Or Left(Dapol,6)>=?)) " &
                       "And Ccode=? And Ecode=?"
                    ' ADODB binds the ? markers by position, so these three parameters must stay
                    ' in the order Dapol, Ccode, Ecode.
                    Cmd.Parameters.Append(Cmd.CreateParameter("Dapol", DataTypeEnum.adVarWChar, ParameterDirectionEnum.adParamInput, 6, Format(Sdate, "yyyyMM")))
                    Cmd.Parameters.Append(Cmd.CreateParameter("Ccode", DataTypeEnum.adVarWChar, ParameterDirectionEnum.adParamInput, 255, Trim(Ccode.Text)))
                    Cmd.Parameters.Append(Cmd.CreateParameter("Ecode", DataTypeEnum.adVarWChar, ParameterDirectionEnum.adParamInput, 255, Trim(Ecode(eIndex).Text)))
                    ' The keyset cursor gives a real RecordCount. RstRslt is shared across the
                    ' form, so it must be closed before this handler runs again.
                    RstRslt.Open(Cmd, , ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
                    If RstRslt.RecordCount > 0 Then
                        Eepon(eIndex).Text = Trim(RstRslt.Fields(0).Value) & " " & Trim(RstRslt.Fields(1).Value)
                    Else
                        Ecode(eIndex).Text = ""
                        Eepon(eIndex).Text = ""
                    End If
                    RstRslt.Close()
                Else
                    Eepon(eIndex).Text = ""
                End If
            Case 2
                Ecode(2).Text = Trim(Ecode(2).Text)
                ' Pads the code to 10 characters with asterisks, for example "12" becomes
                ' "12********".
                Ecode(2).Text = Ecode(2).Text & New String("*", 10 - Len(Ecode(2).Text))
        End Select
    End Sub

    Private Sub Exodos()
        ' Releases the shared recordset before the form closes.
        RstRslt = Nothing
        Me.Close()
    End Sub

    Private Sub Find_Click(sender As Object, e As EventArgs) Handles Find.Click
        ' The fifth character of the button's name gives the Ecode index, so "Find1" selects
        ' Ecode(1). Focus moves first so that the F3 branch of KeyDown sees an Ecode box as the
        ' active control.
        Dim SelFind As Short = Mid(sender.name, 5, 1)
        Ecode(SelFind).Focus()
        RolEnhm_KeyDown(Me, New System.Windows.Forms.KeyEventArgs(Keys.F3))
    End Sub

    Private Sub RolEnhm_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
        Dim Cname As String, iFnd As Short
        If Me.WindowState = FormWindowState.Minimized Then Exit Sub
        ' KeyPr still holds F3 after the search window was opened, because the F3 branch leaves
        ' KeyCode unchanged. Gcode(11) carries the company code in characters 1–10 and the chosen
        ' employee code in characters 11–20. The code is accepted only when the company matches
        ' Ccode.
        If KeyPr = Keys.F3 Then
            Cname = Strings.Left(Me.ActiveControl.Name, 5)
            Select Case Cname
                Case "Ecode"
                    iFnd = Ecode.GetIndex(Me.ActiveControl)
                    If Trim(Strings.Left(Gcode(11), 10)) = Trim(Ccode.Text) Then
                        Ecode(iFnd).Text = Trim(Mid(Gcode(11), 11, 10))
                        ' Runs the Leave logic so the name is validated and filled, then moves
                        ' focus to the next code box.
                        Ecode_Leave(Ecode.Item(iFnd), New System.EventArgs)
                        If iFnd = 0 Then
                            Ecode(1).Focus()
                        Else
                            Ecode(2).Focus()
                        End If
                    End If
            End Select
        End If
        ' KeyPr is 0 after Load and after any key branch that resets KeyCode, so focus goes back
        ' to Etos.
        If KeyPr = 0 Then
            Etos.Focus()
        End If
    End Sub

    Private Sub ForAll_Click(sender As System.Object, e As System.EventArgs) 'Handles All Controls Click
        Dim CurrCtrl As Control
        CurrCtrl = sender
        ' Clicks on Find buttons and on other buttons are left out so that their own handlers
        ' control focus.
        If Strings.Left(sender.Name, 4) <> "Find" And Not (TypeOf (sender) Is Button) Then Me.Activate()
    End Sub

    Private Sub Frm_Click(sender As Object, e As EventArgs) Handles Me.Click
        Me.Activate()
    End Sub

    Private Sub RolEnhm_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim ct As New List(Of Control)
        ' GetNextControl walks the tab order, including controls nested in containers, so every
        ' control gets the shared click handler.
        Dim C As Control = GetNextControl(Me, True)
        ct.Add(C)
        Do While C IsNot Nothing
            C = GetNextControl(C, True)
            If C IsNot Nothing Then ct.Add(C)
        Loop
        For Each C In ct
            AddHandler C.Click, AddressOf ForAll_Click
        Next
        'Αριστερά πάνω στη θέση της αρχικής φόρμας
        Me.Top = VB6.TwipsToPixelsY(150)
        Me.Left = VB6.TwipsToPixelsX(160)
        KeyPr = 0
        ScrStr = ""
        FixColors(Me)
        Call CountCtrls(Me, FldCnt)
        ' Fills the third code box with asterisks up to its MaxLength.
        Ecode(2).Text = New String("*", Ecode(2).MaxLength)
        Etos.Text = Year(Sdate)
        Mon.Text = Month(Sdate)
        XrApok.Text = "0"
        Ccode.Text = Scomp
        LoadFrmComp(Me, Ccode.Text, Cepon.Text)
        Kin.Initialize()

    End Sub

    Private Sub RolEnhm_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        ' The modifier flags sit above the low 16 bits of KeyData, so this division gives 0 only
        ' when no Shift, Ctrl or Alt is held. Only unmodified keys are handled below.
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        If Shift = 0 Then
            Select Case KeyCode

                Case Keys.Enter
                    eventArgs.Handled = True
                    ' Enter and Down both move to the next field by TabIndex among the FldCnt
                    ' controls counted in Load.
                    Call Lbmodule.KeyDown(Me, FldCnt, Me.ActiveControl.TabIndex, True)
                    KeyCode = 0

                Case Keys.Up
                    eventArgs.Handled = True
                    Call Lbmodule.KeyUp(Me, FldCnt, Me.ActiveControl.TabIndex, True)
                    KeyCode = 0

                Case Keys.Down
                    eventArgs.Handled = True
                    Call Lbmodule.KeyDown(Me, FldCnt, Me.ActiveControl.TabIndex, True)
                    KeyCode = 0

                Case Keys.Escape
                    eventArgs.Handled = True
                    Call Exodos()

                Case Keys.F3
                    eventArgs.Handled = True
                    Dim cIndex As Short
                    If Strings.Left(Me.ActiveControl.Name, 5) = "Ecode" Then
                        cIndex = Ecode.GetIndex(Me.ActiveControl)
                        ' Only the first two code boxes open the employee search; Ecode(2) holds
                        ' the asterisk-padded value.
                        If cIndex <= 1 Then
                            ErgSrch.MdiParent = Main
                            ErgSrch.Show()
                        End If
                    End If

                Case Keys.F6
                    eventArgs.Handled = True
                    If Epilbut.Enabled Then
                        Call Epilbut_Click(Epilbut, New System.EventArgs())
                    End If

                Case Keys.F10
                    eventArgs.Handled = True
                    Ergasia = 1
                    Call EnhmMis()

                    KeyCode = 0

            End Select
        End If

        ' Remembers the last key for Activated. Escape, F3 and F6 keep their code here, while
        ' Enter, Up, Down and F10 store 0.
        KeyPr = KeyCode
    End Sub

    Private Sub Tools_ButtonClick(eventSender As Object, eventArgs As EventArgs) Handles Button1.Click, Button2.Click, Button3.Click
        Dim eItem As ToolStripItem = eventSender
        ' The item's position in its toolstrip picks the action: positions 0 and 1 become Ergasia,
        ' and position 2 closes the form.
        Select Case eItem.Owner.Items.IndexOf(eItem)
            Case 0, 1
                Ergasia = eItem.Owner.Items.IndexOf(eItem)
                Call EnhmMis()
            Case 2
                Call Exodos()
        End Select
    End Sub

    Private Sub Mon_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Mon.Enter
        Mon.SelectionStart = 0
        Mon.SelectionLength = Mon.MaxLength
    End Sub

    Private Sub Mon_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Mon.Leave
        Call FixNumTxt(Mon, 0, False)
        ' A month outside 1–12 is replaced by the Sdate month, for example "13" or "0".
        If Val(Mon.Text) = 0 Or Val(Mon.Text) > 12 Then Mon.Text = Month(Sdate)
    End Sub

    Private Sub XrApok_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles XrApok.Enter
        XrApok.SelectionStart = 0
        XrApok.SelectionLength = XrApok.MaxLength
    End Sub

    Private Sub XrApok_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles XrApok.Leave
        Call FixNumTxt(XrApok, 0, False)
    End Sub

    Private Sub Etos_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Etos.Enter
        Etos.SelectionStart = 0
        Etos.SelectionLength = Etos.MaxLength
    End Sub

    Private Sub Etos_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Etos.Leave
        Call FixNumTxt(Etos, 0, False)
        ' A year shorter than four characters is replaced by the Sdate year.
        If Len(Trim(Etos.Text)) < 4 Then Etos.Text = Year(Sdate)
    End Sub

    Private Sub EnhmMis()
        Dim ImpRslt As New Recordset
        Dim WrkLine As String, AllOk As Boolean = True

        ' And binds tighter than Or, so the period must come after both the global lock and the
        ' company lock. With a lock of 2023/6, the period 2023/7 passes, while 2023/6 and 2022/12
        ' are refused with message 33.
        If Not ((Val(Etos.Text) > GlParam.LockEtos Or Val(Etos.Text) = GlParam.LockEtos And Val(Mon.Text) > GlParam.LockMon) _
        And (Val(Etos.Text) > GlComp.ClockEtos Or Val(Etos.Text) = GlComp.ClockEtos And Val(Mon.Text) > GlComp.ClockMon)) Then
            Call ErrMess(33, "", "", 0)
            Exit Sub
        ElseIf GlComp.Cactive = 0 Then
            Call ErrMess(50, "", "", 0)
            Exit Sub
        End If
        If TropOld.CheckState = System.Windows.Forms.CheckState.Checked Then
            If MsgBox("Εχετε επιλέξει την τροποποίηση καταχωρημένων εγγραφών. Επιβεβαίωση", MsgBoxStyle.Critical + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "Ενημέρωηση Μισθοδοσίας") = MsgBoxResult.No Then Exit Sub
        End If
        ' This row sets up the import. Field 3 is the file path, field 12 the header lines to
        ' skip, and field 11 the layout (0 fixed width, 1 tab, anything else comma). Fields 4–10
        ' are the column positions and widths, and fields 1 and 2 are passed to FixDate and
        ' FixTime.
        ImpRslt.Open("Select * From Import Where Iaa=1", MisCon, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockReadOnly)
        If ImpRslt.RecordCount > 0 Then
            'Με έλεγχο αρχείο input
            If Dir(Trim(ImpRslt.Fields(3).Value), FileAttribute.Normal) = "" Then
                Call ErrMess(51, "", "", 0)
            Else
                'Εγγραφή σε πίνακα
                If YekaFl.CheckState = System.Windows.Forms.CheckState.Unchecked Then
                    FileOpen(1, Trim(ImpRslt.Fields(3).Value), OpenMode.Input, OpenAccess.Read, OpenShare.Shared)
                    ' Pre-scan pass: TotRecs starts at -1, so it ends as the last valid index, and
                    ' LineLen becomes the longest trimmed line after trailing non-digits are
                    ' stripped.
                    TotRecs = -1
                    If ImpRslt.Fields(12).Value <> 0 Then
                        For I = 0 To ImpRslt.Fields(12).Value - 1
                            WrkLine = LineInput(1)
                        Next I
                    End If
                    LineLen = 0
                    Do
                        WrkLine = LineInput(1)
                        If Trim(WrkLine) <> "" Then
                            Do
                                ' AndAlso stops Left from being called with length -1 when
                                ' stripping has emptied the line.
                                If WrkLine <> "" AndAlso Not IsNumeric(Strings.Right(WrkLine, 1)) Then
                                    WrkLine = Strings.Left(WrkLine, Len(WrkLine) - 1)
                                Else
                                    Exit Do
                                End If
                            Loop
                            If Len(Trim(WrkLine)) > LineLen Then LineLen = Len(Trim(WrkLine))
                            TotRecs = TotRecs + 1
                        End If
                    Loop Until EOF(1)
                    FileClose(1)
                    ' Recs gets one slot per non-blank line. The readers below keep only lines
                    ' whose length equals LineLen, so they may use fewer slots.
                    ReDim Recs(TotRecs)
                    If ImpRslt.Fields(11).Value = 0 Then
                        Call ReadAsc(ImpRslt, AllOk)
                    Else
                        Call ReadDelim(ImpRslt, AllOk)
                    End If
                Else
                    Call ReadXls(ImpRslt)
                End If

                'Εκτύπωση
                If AllOk Then
                    SortData()
                    If Ergasia = 0 Then
                        Call EnhmData()
                    Else
                        PopStr = "Αναλυτικά|Συγκεντρωτικά|Προσέλευση|Ασαφείς Εγγραφές|Εξοδος|"
                        LbPopUp.ShowDialog()
                        Select Case PopSelected
                            ' Values 0 and 5 leave without printing, and this early return skips
                            ' Erase Recs and the ScrStr reset below. Values 1 and 2 print through
                            ' PrtEnhm; other values go to PrtProsel.
                            Case 0, 5
                                ImpRslt.Close()
                                Exit Sub
                            Case Is <= 2
                                Call PrtEnhm()
                            Case Else
                                Call PrtProsel()
                        End Select
                    End If
                End If
                Erase Recs
            End If
        Else
            Call ErrMess(10, "", "", 0)
        End If
        ImpRslt.Close()
        ImpRslt = Nothing
        ScrStr = ""
    End Sub

    Private Sub ReadAsc(ByRef ImpRslt As Recordset, ByRef AllOk As Boolean)
        Dim Aline As String
        Progbar.Minimum = 0
        ' The maximum is the number of lines counted in the pre-scan, so each accepted line
        ' advances the bar by one.
        Progbar.Maximum = TotRecs + 1
        Progbar.Value = 0
        FileOpen(1, Trim(ImpRslt.Fields(3).Value), OpenMode.Input, OpenAccess.Read, OpenShare.Shared)
        If ImpRslt.Fields(12).Value <> 0 Then
            For I = 0 To ImpRslt.Fields(12).Value - 1
                Aline = LineInput(1)
            Next I
        End If
        ' TotRecs is recounted so that it indexes only the lines actually stored in Recs.
        TotRecs = -1
        Do
            Aline = LineInput(1)
            If Trim(Aline) <> "" Then
                Do
                    If Aline <> "" AndAlso Not IsNumeric(Strings.Right(Aline, 1)) Then
                        Aline = Strings.Left(Aline, Len(Aline) - 1)
                    Else
                        Exit Do
                    End If
                Loop
                ' Only lines with exactly the pre-scanned length LineLen are parsed; shorter lines
                ' are skipped without any message.
                If Len(Trim(Aline)) = LineLen Then
                    TotRecs = TotRecs + 1
                    Progbar.Value = Progbar.Value + 1
                    ' The code is cut from the raw line starting at the position in field 4, for
                    ' the length in field 7.
                    Recs(TotRecs).Code = Trim(Mid(Aline, ImpRslt.Fields(4).Value, ImpRslt.Fields(7).Value))
                    Call FixDate(ImpRslt.Fields(1).Value, ImpRslt.Fields(5).Value, Aline)
                    ' The date is judged by the Idate that FixDate leaves in the current record.
                    ' It must have eight characters whose first four and next two match Etos and
                    ' Mon. For example, "20240315" passes with 2024/3, while Mon 4 raises message
                    ' 52.
                    AllOk = Len(Trim(Recs(TotRecs).Idate)) = 8
                    If AllOk Then
                        AllOk = Val(Etos.Text) = Val(Mid(Recs(TotRecs).Idate, 1, 4)) _
                            And Val(Mon.Text) = Val(Mid(Recs(TotRecs).Idate, 5, 2))
                        If Not AllOk Then Call ErrMess(52, "", "", 0)
                    End If
                    If AllOk Then
                        Call FixTime(ImpRslt.Fields(2).Value, ImpRslt.Fields(6).Value, ImpRslt.Fields(10).Value, Aline)
                        AllOk = Len(Trim(Recs(TotRecs).Itime)) = 4
                    End If
                    ' The first bad line stops reading and leaves AllOk False, so EnhmMis neither
                    ' sorts nor prints.
                    If Not AllOk Then Exit Do
                End If

            End If
        Loop Until EOF(1)
        FileClose(1)
        Progbar.Value = 0
    End Sub

    Private Sub ReadDelim(ByRef ImpRslt As Recordset, ByRef AllOk As Boolean)
        Dim Aline As String, ALine2 As String, ALine3 As String
        Dim Posit() As Short
        ReDim Posit(1)
        Progbar.Minimum = 0
        Progbar.Maximum = TotRecs + 1
        Progbar.Value = 0
        FileOpen(1, Trim(ImpRslt.Fields(3).Value), OpenMode.Input, OpenAccess.Read, OpenShare.Shared)
        If ImpRslt.Fields(12).Value <> 0 Then
            For I = 0 To ImpRslt.Fields(12).Value - 1
                Aline = LineInput(1)
            Next I
        End If
        TotRecs = -1
        Do
            Aline = LineInput(1)
            If Trim(Aline) <> "" Then
                Do
                    If Aline <> "" AndAlso Not IsNumeric(Strings.Right(Aline, 1)) Then
                        Aline = Strings.Left(Aline, Len(Aline) - 1)
                    Else
                        Exit Do
                    End If
                Loop
                If Len(Trim(Aline)) = LineLen Then
                    TotRecs = TotRecs + 1
                    Progbar.Value = Progbar.Value + 1
                    ALine2 = "" : ALine3 = ""
                    ' Fields 4–6 give the 1-based start of the code, date and time columns, and 0
                    ' leaves a column empty. For "123,20240105,0830" with starts 1, 5 and 14, the
                    ' slices are "123", "20240105" and "0830". The last slice ends at the line's
                    ' end because no further comma is found.
                    For I = 0 To 2
                        If ImpRslt.Fields(I + 4).Value <> 0 Then
                            Posit(0) = ImpRslt.Fields(I + 4).Value - 1
                            Posit(1) = ImpRslt.Fields(I + 4).Value
                            Posit(1) = InStr(Posit(1) + 1, Aline, IIf(ImpRslt.Fields(11).Value = 1, Chr(9), ","))
                            If Posit(1) = 0 Then Posit(1) = Len(Aline) + 1
                            Select Case I
                                Case 0
                                    Recs(TotRecs).Code = Trim(Mid(Aline, Posit(0) + 1, Posit(1) - Posit(0) - 1))
                                Case 1
                                    ALine2 = Trim(Mid(Aline, Posit(0) + 1, Posit(1) - Posit(0) - 1))
                                Case 2
                                    ALine3 = Trim(Mid(Aline, Posit(0) + 1, Posit(1) - Posit(0) - 1))
                            End Select
                        End If
                    Next I
                    ' When the date column also holds the time with one separator, so its length
                    ' equals the date width plus the time width plus 1, the date is cut to its
                    ' first field-8 characters and ALine3 is reduced to its last field-9
                    ' characters.
                    If Len(ALine2) = ImpRslt.Fields(8).Value + ImpRslt.Fields(9).Value + 1 Then
                        ALine2 = Strings.Left(ALine2, ImpRslt.Fields(8).Value)
                        ALine3 = Strings.Right(ALine3, ImpRslt.Fields(9).Value)
                    End If
                    ' A start position of 1 is passed because ALine2 and ALine3 already hold only
                    ' their own column.
                    Call FixDate(ImpRslt.Fields(1).Value, 1, ALine2)
                    AllOk = Len(Trim(Recs(TotRecs).Idate)) = 8
                    If AllOk Then
                        AllOk = Val(Etos.Text) = Val(Mid(Recs(TotRecs).Idate, 1, 4)) _
                            And Val(Mon.Text) = Val(Mid(Recs(TotRecs).Idate, 5, 2))
                        If Not AllOk Then Call ErrMess(52, "", "", 0)
                    End If
                    If AllOk Then
                        Call FixTime(ImpRslt.Fields(2).Value, 1, ImpRslt.Fields(10).Value, ALine3)
                        AllOk = Len(Trim(Recs(TotRecs).Itime)) = 4
                    End If
                    If Not AllOk Then Exit Do
                End If

            End If
        Loop Until EOF(1)
        FileClose(1)
        Progbar.Value = 0
    End Sub

End Class
