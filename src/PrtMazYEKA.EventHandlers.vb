' Lets the user pick a company code and a date range, lists the matching employees from the Ergaz
' table through an ADODB recordset into the Lbscroll picker, and sends toolbar and keyboard
' commands to the print, check and write routines. CheckSel picks one of three query and write
' variants, and it also sets the date label and which extra fields are enabled. KeyPr records the
' last command key: KeyDown stores it, and Activated reads it when focus returns from the
' LbCompSrch search form, copying the chosen Gcode(0) into Ccode. Load must run first, since it
' sets KeyPr to Keys.None and clears CompSel and ScrStr.
Imports ADODB
Imports Microsoft.VisualBasic.Compatibility.VB6

Partial Public Class PrtMazYEKA
    Inherits System.Windows.Forms.Form

    'ΕΠΙΛΟΓΗ 
    Private Sub Epilbut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Epilbut.Click
        Dim wd, y As Int16
        Dim sqlstr As String
        Dim wdate(1) As String
        Dim wep As String

        'ΚΕΝΟ ΥΠΟΧΡΕΩΤΙΚΝ ΠΕΔΙΩΝ
        If HmPros(0).Text = "" Or HmPros(1).Text = "" Then
            ErrMess(39)
            Exit Sub
        End If
        ' Reorders the field text from day/month/year positions (chars 1-2, 4-5, 7-10) into
        ' YYYYMMDD. For example, "DD/MM/YYYY" becomes "YYYYMMDD", which lets the string
        ' comparisons below order dates correctly.
        wdate(0) = Replace(Trim(Mid(HmPros(0).Text, 7, 4) & Mid(HmPros(0).Text, 4, 2) & Mid(HmPros(0).Text, 1, 2)), "'", "''")
        wdate(1) = Replace(Trim(Mid(HmPros(1).Text, 7, 4) & Mid(HmPros(1).Text, 4, 2) & Mid(HmPros(1).Text, 1, 2)), "'", "''")

        wep = ""

        ' Variant 0 filters ErgDates on Dpros. Variant 1 filters on Dapol and also requires
        ' Eorism=1. Variant 2 filters on Dpros and requires Eplhres=0 or Efull=0. All three need
        ' Eoikodom=0, EypalOrom<=2 and the entered company, and they sort by Eepon.
        Select Case CheckSel
            Case 0
                sqlstr = "Select Eepon,Eonoma From Ergaz" _
                       & " Where Eoikodom=0 And EypalOrom<=2 And Ccode='" & Replace(Trim(Ccode.Text), "'", "''") & "'" _
                       & " And Exists (Select Ccode From ErgDates" _
                       & " Where Dpros>='" & wdate(0) & "'" _
                       & " And Dpros<='" & wdate(1) & "'" _
                       & " And ErgDates.Ccode=Ergaz.Ccode And ErgDates.Ecode=Ergaz.Ecode) Order By Eepon"
            Case 1
                sqlstr = "Select Eepon,Eonoma From Ergaz" _
                       & " Where Eorism=1 And Eoikodom=0 And EypalOrom<=2 And Ccode='" & Replace(Trim(Ccode.Text), "'", "''") & "'" _
                       & " And Exists (Select Ccode From ErgDates" _
                       & " Where Dapol>='" & wdate(0) & "'" _
                       & " And Dapol<='" & wdate(1) & "'" _
                       & " And ErgDates.Ccode=Ergaz.Ccode And ErgDates.Ecode=Ergaz.Ecode) Order By Eepon"
            Case 2
                sqlstr = "Select Eepon,Eonoma From Ergaz" _
                       & " Where Eoikodom=0 And (Eplhres=0 Or Efull=0) And EypalOrom<=2 And Ccode='" & Replace(Trim(Ccode.Text), "'", "''") & "'" _
                       & " And Exists (Select Ccode From ErgDates" _
                       & " Where Dpros>='" & wdate(0) & "'" _
                       & " And Dpros<='" & wdate(1) & "'" _
                       & " And ErgDates.Ccode=Ergaz.Ccode And ErgDates.Ecode=Ergaz.Ecode) Order By Eepon"
        End Select


        ' A static cursor is used so RecordCount is meaningful before the loop.
        RstRslt.Open(sqlstr, MisCon, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockReadOnly)

        If RstRslt.RecordCount > 0 Then
            RstRslt.MoveFirst()

            Do
                ' Each row adds "Eepon Eonoma|", so two rows produce "E1 N1|E2 N2|", a
                ' pipe-terminated list that is passed on to InitScroll.
                wep = wep + Trim(RstRslt.Fields(0).Value) & " " & Trim(RstRslt.Fields(1).Value) & "|"
                RstRslt.MoveNext()
            Loop Until RstRslt.EOF
        End If

        RstRslt.Close()

        ' The picker opens only when at least one employee matched; an empty result shows nothing.
        If wep <> "" Then
            My.Forms.Lbscroll.MdiParent = My.Forms.Main
            My.Forms.Lbscroll.Show()

            ' Centers the picker inside the main window's client area, measured by MainClWid and
            ' MainClHei.
            wd = CShort((MainClWid - My.Forms.Lbscroll.Width) / 2)
            y = CShort((MainClHei - My.Forms.Lbscroll.Height) / 2)
            My.Forms.Lbscroll.InitScroll(wd, y, "Επιλογή Εργαζομένων", wep, True)
            '740 Επιλογη Εργαζομενων
        End If

        KeyPr = Keys.F4

    End Sub

    ''' <summary>
    ''' Sets CompSel to True on close and drops the shared recordset reference.
    ''' </summary>
    Private Sub PrtMazYEKA_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        CompSel = True
        RstRslt = Nothing

    End Sub

    Private Sub Exodos()
        Me.Close()
    End Sub


    Private Sub Find_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Find.Click

        Dim ind As Int16

        ' The fifth character of the sender's name is its index, so "Find0" focuses Ccode and any
        ' other index focuses FlName. The simulated F3 below then branches on that focused
        ' control.
        ind = CShort(Mid(eventSender.name, 5, 1))

        If ind = 0 Then
            Ccode.Focus()
        Else
            FlName.Focus()
        End If

        PrtMazYEKA_KeyDown(Me, New System.Windows.Forms.KeyEventArgs(Keys.F3))

    End Sub

    Private Sub PrtMazYEKA_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated

        Dim ind As String

        If Me.WindowState = FormWindowState.Minimized Then Exit Sub

        ' KeyPr equals F3 only when KeyDown opened a search and this activation is the return from
        ' it.
        If KeyPr = Keys.F3 Then
            ind = Strings.Left(Me.ActiveControl.Name, 5)

            ' Only the Ccode search fills a field here; an FlName search is handled by LoadFile
            ' inside KeyDown.
            If ind <> "Ccode" Then Exit Sub

            If Trim(Gcode(0)) <> "" Then
                Ccode.Text = Trim(Gcode(0))
                Ccode_Leave(Ccode, New System.EventArgs())
            End If
            HmPros(0).Focus()
            KeyPr = -1 ' The pick is taken once, not again at a later activation.
        End If

        ' Keys.None is set by Load, so on the first activation focus starts in Ccode.
        If KeyPr = Keys.None Then
            Ccode.Focus()
        End If

    End Sub

    '2000-09-23
    Private Sub ForAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim sendev As Control

        sendev = CType(sender, Control)

        ' A click on any control except Find-named ones and buttons brings this form forward.
        If Strings.Left(sender.Name, 4) <> "Find" And Not TypeOf sender Is System.Windows.Forms.Button Then
            Activate()
        End If

    End Sub

    Private Sub Frm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Click
        Activate()
    End Sub

    'End 2000-09-23


    Private Sub PrtMazYEKA_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        Dim fmControls As New List(Of Control)
        Dim cntrl, iCntrl As Control

        ' Walks the tab order from the form itself and collects every control GetNextControl
        ' returns, until it returns Nothing.
        cntrl = GetNextControl(Me, True)

        fmControls.Add(cntrl)

        While cntrl IsNot Nothing
            cntrl = GetNextControl(cntrl, True)
            If cntrl IsNot Nothing Then fmControls.Add(cntrl)
        End While

        '2000-09-23
        For Each iCntrl In fmControls
            AddHandler iCntrl.Click, AddressOf ForAll_Click
        Next iCntrl
        '2000-09-23

        Top = CInt(Support.TwipsToPixelsY(150))
        Left = CInt(Support.TwipsToPixelsX(160))

        KeyPr = Keys.None
        CompSel = False
        ScrStr = ""

        'ΕΙΚΟΝΕΣ ΠΑΡΑΘΥΡΟΥ
        LoadPrtImages(Me, 4, ImgLst, Tools)

        '2001-06-29
        FixColors(Me)
        '2001-06-29

        CountCtrls(Me, FldCnt)

        ' The label matches the date column the selection filters on: Dapol for variant 1, Dpros
        ' otherwise.
        If CheckSel = 1 Then
            Lbl(3).Text = "Από/Εως Ημ.Απολ:"
        Else
            Lbl(3).Text = "Από/Εως Ημ.Προσλ:"
        End If

        ' A preset company code is loaded and run through Ccode_Leave as if the user had typed it
        ' and left the field.
        If Scomp <> "" Then
            Ccode.Text = Scomp
            Ccode_Leave(Ccode, New System.EventArgs())
        End If

        ' The second Find button, FlName and Parat are usable only in variant 2.
        Find(1).Enabled = (CheckSel = 2)
        FlName.Enabled = (CheckSel = 2)
        Parat.Enabled = (CheckSel = 2)


    End Sub

    Private Sub PrtMazYEKA_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim KeyCode, ShiftKey As Int16

        KeyCode = eventArgs.KeyCode
        ' Dividing KeyData by &H10000 leaves the modifier bits. For example, Shift+F3 gives 1, so
        ' only keys pressed without Shift, Ctrl or Alt are handled.
        ShiftKey = CShort(eventArgs.KeyData \ &H10000)

        If ShiftKey = 0 Then
            Select Case KeyCode
                Case Keys.Return
                    eventArgs.Handled = True
                    ' Return and Down both move forward through the FldCnt fields, and Up moves
                    ' back. KeyCode is zeroed so KeyPr does not keep navigation keys.
                    Lbmodule.KeyDown(Me, FldCnt, ActiveControl.TabIndex, True)
                    KeyCode = 0
                Case Keys.Up
                    eventArgs.Handled = True
                    Lbmodule.KeyUp(Me, FldCnt, ActiveControl.TabIndex, True)
                    KeyCode = 0
                Case Keys.Down
                    eventArgs.Handled = True
                    Lbmodule.KeyDown(Me, FldCnt, ActiveControl.TabIndex, True)
                    KeyCode = 0
                Case Keys.Escape
                    eventArgs.Handled = True
                    Exodos()
                Case Keys.F3
                    eventArgs.Handled = True
                    ' Left(...,6) matches "Ccode" only when the name is exactly Ccode, and matches
                    ' any name starting with FlName.
                    Select Case Strings.Left(ActiveControl.Name, 6)
                        Case "Ccode"
                            My.Forms.LbCompSrch.MdiParent = My.Forms.Main
                            My.Forms.LbCompSrch.Show()
                        Case "FlName"
                            LoadFile()
                    End Select

                Case Keys.F6
                    eventArgs.Handled = True

                    If Epilbut.Enabled Then
                        Epilbut_Click(Epilbut, New System.EventArgs())
                    End If

                Case Keys.F10
                    eventArgs.Handled = True

                    PrtErg()

                    KeyCode = 0

            End Select
        End If

        ' Activated reads this value; F3, F6 and Escape stay stored, while navigation keys and F10
        ' leave 0.
        KeyPr = KeyCode

    End Sub


    Private Sub Cal_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Cal.Click
        Dim Index As Int16 = Cal.GetIndex(eventSender)

        ' The calendar dialog leaves its pick in Wdate, which is copied into the field matching
        ' the button index.
        My.Forms.Lbcalendar.ShowDialog()

        Select Case Index
            ' Buttons 0 and 1 fill the two range dates and move focus onward: 0 goes to the second
            ' date, 1 goes to ArProt(0).
            Case 0, 1
                HmPros(Index).Text = Wdate
                HmPros(Index).Focus()

                If Index = 0 Then
                    HmPros(Index + 1).Focus()
                Else
                    ArProt(0).Focus()
                End If
            ' Buttons 2 and 3 fill ArProtDat(0) and ArProtDat(1) and then move focus to ArProt(1)
            ' or Ccode.
            Case 2, 3
                ArProtDat(Index - 2).Text = Wdate
                ArProtDat(Index - 2).Focus()

                If Index = 2 Then
                    ArProt(1).Focus()
                Else
                    Ccode.Focus()
                End If
        End Select

    End Sub


    Private Sub HmPros_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles HmPros.Enter
        Dim Index As Int16 = HmPros.GetIndex(eventSender)

        HmPros(Index).SelectionStart = 0
        ' Selecting up to MaxLength highlights the whole date, so typing replaces it.
        HmPros(Index).SelectionLength = HmPros(Index).MaxLength

    End Sub

    Private Sub HmPros_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles HmPros.Leave
        Dim Index As Int16 = HmPros.GetIndex(eventSender)
        Dim wt As String

        wt = Trim(HmPros(Index).Text)

        ' A non-empty entry that FixDate rejects is cleared, so the field holds either an accepted
        ' date or nothing.
        If wt <> "" And Not FixDate(wt) Then wt = ""
        HmPros(Index).Text = wt

    End Sub

    Private Sub ArProtDat_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ArProtDat.Enter
        Dim Index As Int16 = ArProtDat.GetIndex(eventSender)

        ArProtDat(Index).SelectionStart = 0
        ArProtDat(Index).SelectionLength = ArProtDat(Index).MaxLength

    End Sub

    Private Sub ArProtDat_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ArProtDat.Leave
        Dim Index As Int16 = ArProtDat.GetIndex(eventSender)
        Dim wt As String

        wt = Trim(ArProtDat(Index).Text)

        ' Uses the same rule as HmPros_Leave: an entry FixDate rejects is blanked.
        If wt <> "" And Not FixDate(wt) Then wt = ""
        ArProtDat(Index).Text = wt

    End Sub

    Private Sub Tools_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button1.Click, Button2.Click, Button3.Click

        Dim index As Int16
        Dim Button As ToolStripItem

        Button = CType(eventSender, ToolStripItem)
        ' The action comes from the button's position in its owner's item list, not from its name.
        index = Button.Owner.Items.IndexOf(Button)

        Select Case index
            Case 0
                ' LbPopUp shows these pipe-separated entries and returns a 1-based PopSelected,
                ' with 0 when nothing was chosen.
                PopStr = "Εκτύπωση Εργαζομένων|" _
                       & "Ελεγχος Αρχείων|" _
                       & "Εξοδος|"

                My.Forms.LbPopUp.ShowDialog()

                ' Choice 3 (exit) or no choice does nothing; 1 prints and 2 runs the file check.
                If PopSelected = 3 Or PopSelected = 0 Then Exit Sub

                If PopSelected = 1 Then
                    PrtErg()
                Else
                    PrtCheck()
                End If

            Case 1
                ' Every variant checks the company code first (message 37) and then both dates
                ' (message 39) before calling its own write routine.
                Select Case CheckSel
                    Case 0
                        If Ccode.Text <> "" Then
                            If HmPros(0).Text <> "" And HmPros(1).Text <> "" Then
                                WrtAnagPros()
                            Else
                                ErrMess(39)
                            End If
                        Else
                            ErrMess(37)
                        End If
                    Case 1
                        If Ccode.Text <> "" Then
                            If HmPros(0).Text <> "" And HmPros(1).Text <> "" Then
                                WrtApolOrismErg()
                            Else
                                ErrMess(39)
                            End If
                        Else
                            ErrMess(37)
                        End If
                    Case 2
                        If Ccode.Text <> "" Then
                            If HmPros(0).Text <> "" And HmPros(1).Text <> "" Then
                                WrtAnagMerPros()
                            Else
                                ErrMess(39)
                            End If
                        Else
                            ErrMess(37)
                        End If
                End Select
            Case 2
                Exodos()
        End Select

    End Sub

End Class
