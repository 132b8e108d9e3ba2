Option Strict Off
Option Explicit On

Imports ADODB
Imports VB=Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility
Partial Public Class PrtTam
	Inherits System.Windows.Forms.Form
	
#Region "Windows Form Designer generated code "
#End Region 

    Private Sub PrtTam_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' GetNextControl with the form as starting point walks nested child controls in tab order,
        ' so controls inside containers are collected too, not only the form's direct children.
        Dim Ctrls As New List(Of Control)
        Dim Ctrl As Control

        'Get the first control in the form and add it to the list
        Ctrl = MyBase.GetNextControl(Me, True)
        Ctrls.Add(Ctrl)
        Do Until Ctrl Is Nothing
            'Get each successive control in the form
            Ctrl = MyBase.GetNextControl(Ctrl, True)
            'If the control is not nothing then add it to the list
            If Ctrl IsNot Nothing Then
                Ctrls.Add(Ctrl)
            End If
        Loop
        'On Controls Click Fix Condition
        For Each Ctrl In Ctrls
            ' Every collected control shares ForAll_Click, so one handler sees clicks anywhere on
            ' the form.
            AddHandler Ctrl.Click, AddressOf ForAll_Click
        Next Ctrl

        Top = 10
        Left = 15
        KeyPr = 0
        Lbprog.CompSel = False
        CompPress = False
        TamPress = False
        ErgPress = False
        KeysEnable = True

        Call FixColors(Me)
        Call CountCtrls(Me, FldCnt)

        ' Only fund 14 loads image set 4; every other fund uses set 2.
        If Lbprog.TamSel <> 14 Then
            LoadPrtImages(Me, 2, ImgLst, Tools)
        Else
            LoadPrtImages(Me, 4, ImgLst, Tools)
        End If

        Oikodom.Visible = Lbprog.TamSel = 0

        TamBut.Visible = Lbprog.TamSel = 0
        Lbl(18).Visible = Lbprog.TamSel = 13
        Kad.Visible = Lbprog.TamSel = 13
        PrtEidSkop.Visible = Lbprog.TamSel = 13
        Eidos.SelectedIndex = 0
        Eidos.Visible = Lbprog.TamSel = 13

        'Εμφανίζει το κουμπί επιλογής απασχολούμενων/αποχωρησάντων
        'για το ΕΔΟΕΑΠ απλα για τοe-mail 25-3-2020
        ErgBut.Visible = False

        ' Each case sets the fund code in EidTam and hides what does not apply. Hiding
        ' Tools.Items(0) leaves only the file action, and hiding Tools.Items(1) leaves only
        ' printing. Case 13 and case 15 set no code here.
        Select Case Lbprog.TamSel
            Case 0
                Tools.Items(1).Visible = False
                EidTam.Text = "0001"
            Case 1
                Tools.Items(1).Visible = False
                EidTam.Text = "0005"
            Case 2
                EidTam.Text = "0011"
                ErgBut.Visible = True
            Case 3
                Tools.Items(1).Visible = False
                EidTam.Text = "0008"
            Case 4
                Tools.Items(1).Visible = False
                EidTam.Text = "0006"
            Case 5
                EidTam.Text = "0017"
            Case 6
                Me.Text = "Αρχείο"
                Tools.Items(0).Visible = False
                EidTam.Text = "0014"
                SumYpo.Visible = False
            Case 7
                EidTam.Text = "0013"
            Case 8
                EidTam.Text = "0015"
            Case 9
                Me.Text = "Εκτύπωση/Αρχείο"
                EidTam.Text = "0003"
                SumYpo.Visible = False
            Case 10
                Me.Text = "Αρχείο"
                Tools.Items(0).Visible = False
                EidTam.Text = "0035"
                SumYpo.Visible = False
            Case 11
                EidTam.Text = "0022"
            Case 12
                Tools.Items(1).Visible = False
                EidTam.Text = "0023"
            Case 13
                Me.Text = "Εκτύπωση/Αρχείο ΕΔΟΕΑΠ"
                SumYpo.Visible = False
                ErgBut.Visible = True
            Case 14
                SumYpo.Visible = False
                EidTam.Text = "0008"
            Case 15
                Me.Text = "Αρχείο ΤΕΑ-ΕΑΠΑΕ-ΝΠΙΔ"
                Tools.Items(0).Visible = False
                SumYpo.Visible = False
        End Select

        ' Runs the leave handler as if the user had left EidTam, so whatever it derives from the
        ' code set above is in place before EidPer's text is added to the caption.
        Call EidTam_Leave(EidTam, New System.EventArgs())
        Text = Text & " " & EidPer.Text
        Lbl(12).Visible = Lbprog.TamSel = 9
        Lbl(13).Visible = Lbprog.TamSel = 9
        Lbl(14).Visible = Lbprog.TamSel = 9
        Mon(1).Visible = Lbprog.TamSel = 0
        Eidop.Visible = Lbprog.TamSel = 9
        Prost.Visible = Lbprog.TamSel = 9
        Prost.Text = "0,0000"

        Plhr.Visible = Lbprog.TamSel = 9
        Plhr.SelectedIndex = 0

        NewFile.Visible = Lbprog.TamSel = 9 Or Lbprog.TamSel = 13
        ' The year of Lbmodule.Sdate decides the default file format: the newer format is checked
        ' for years from the threshold on.
        If Year(Lbmodule.Sdate) >= 2010 Then
            NewFile.CheckState = System.Windows.Forms.CheckState.Checked
        Else
            NewFile.CheckState = System.Windows.Forms.CheckState.Unchecked
        End If

        PrtErgEisf.Visible = Lbprog.TamSel = 4

        SumYpo.CheckState = System.Windows.Forms.CheckState.Unchecked
        Etos.Text = CStr(Year(Lbmodule.Sdate))
        Mon(0).Text = CStr(Month(Lbmodule.Sdate))
        Mon(1).Text = CStr(Month(Lbmodule.Sdate))

        ' Apod defaults to index 9 unless fund 9 is selected with a year before the threshold. For
        ' example, TamSel 9 with Etos 2009 gives index 0, and TamSel 9 with Etos 2012 gives index
        ' 9.
        If Lbprog.TamSel <> 9 Or Val(Etos.Text) >= 2010 Then
            Apod.SelectedIndex = 9
        Else
            Apod.SelectedIndex = 0
        End If

        ' Index 2 of each code group is a pattern filled with '*' up to its MaxLength. An all-star
        ' pattern means no pattern filter; GetTameia skips its Like clause for exactly that value.
        Ccode(2).Text = StrDup(Ccode(2).MaxLength, "*")
        Ycode(2).Text = StrDup(Ycode(2).MaxLength, "*")
        Tcode(2).Text = StrDup(Tcode(2).MaxLength, "*")
        Ecode(2).Text = StrDup(Ecode(2).MaxLength, "*")
        ' A preset company goes into both bounds, so the range covers that single company, and
        ' each bound's leave handler runs as if typed by hand.
        If Scomp <> "" Then
            Ccode(0).Text = Scomp
            Call Ccode_Leave(Ccode.Item(0), New System.EventArgs())
            Ccode(1).Text = Scomp
            Call Ccode_Leave(Ccode.Item(1), New System.EventArgs())
        End If

        ' Must follow the Ccode setup above, because FixAll enables or clears the employer fields
        ' based on the two company bounds.
        Call FixAll()

    End Sub

    Private Sub PrtTam_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        ' KeyData keeps the modifier keys above the low 16 bits, so Shift is 0 only when no Shift,
        ' Ctrl or Alt key is held.
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        If Shift = 0 Then
            Select Case KeyCode
                Case System.Windows.Forms.Keys.Enter
                    eventArgs.Handled = True
                    ' Enter always moves to the next field and turns arrow navigation back on. Up
                    ' and Down move only while KeysEnable is True.
                    Lbmodule.KeyDown(Me, FldCnt, Me.ActiveControl.TabIndex, True)
                    KeyCode = 0
                    KeysEnable = True
                Case System.Windows.Forms.Keys.Up
                    If KeysEnable Then
                        eventArgs.Handled = True
                        Lbmodule.KeyUp(Me, FldCnt, Me.ActiveControl.TabIndex, True)
                        KeyCode = 0
                    End If
                Case System.Windows.Forms.Keys.Down
                    If KeysEnable Then
                        eventArgs.Handled = True
                        Lbmodule.KeyDown(Me, FldCnt, Me.ActiveControl.TabIndex, True)
                        KeyCode = 0
                    End If
                Case System.Windows.Forms.Keys.Escape
                    eventArgs.Handled = True
                    Call Exodos()

                Case System.Windows.Forms.Keys.F3
                    eventArgs.Handled = True
                    ' F3 opens the search form that matches the focused field's name prefix. It
                    ' does so only for index 0 or 1, the range bounds, and never for the index 2
                    ' pattern. On EidTam it opens the general codes search with CodeSelected set
                    ' to 10.
                    If VB.Left(Me.ActiveControl.Name, 5) <> "EidTa" Then
                        If VB.Left(Me.ActiveControl.Name, 5) = "Ccode" Then
                            If Ccode.GetIndex(Me.ActiveControl) <= 1 Then
                                LbCompSrch.MdiParent = Main
                                LbCompSrch.Show()
                            End If
                        End If
                        If VB.Left(Me.ActiveControl.Name, 5) = "Ycode" Then
                            If Ycode.GetIndex(Me.ActiveControl) <= 1 Then
                                YpoSrch.MdiParent = Main
                                YpoSrch.Show()
                            End If
                        End If
                        If VB.Left(Me.ActiveControl.Name, 5) = "Tcode" Then
                            If Tcode.GetIndex(Me.ActiveControl) <= 1 Then
                                TamSrch.MdiParent = Main
                                TamSrch.Show()
                            End If
                        End If
                        If VB.Left(Me.ActiveControl.Name, 5) = "Ecode" Then
                            If Ecode.GetIndex(Me.ActiveControl) <= 1 Then
                                ErgSrch.MdiParent = Main
                                ErgSrch.Show()
                            End If
                        End If
                    Else
                        CodeSelected = 10
                        LbCodesSrch.MdiParent = Main
                        LbCodesSrch.Show()
                    End If

                Case System.Windows.Forms.Keys.F6
                    eventArgs.Handled = True
                    Call Epilbut_Click(Epilbut, New System.EventArgs())

                Case System.Windows.Forms.Keys.F10
                    eventArgs.Handled = True

                    ' The choice popup appears only when both print and file are offered.
                    ' Otherwise PrtData runs with the PopSelected value already set. Item 3 of the
                    ' popup is the exit entry, so choosing it stops here.
                    If Tools.Items(0).Visible And Tools.Items(1).Visible Then
                        If Lbprog.TamSel <> 14 Then
                            PopStr = "Εκτύπωση|Αρχείο|Εξοδος|"
                        Else
                            PopStr = "Εκτύπωση|Ηλεκτρονική Αποστολή|Εξοδος|"
                        End If
                        LbPopUp.ShowDialog()
                        If PopSelected = 3 Then Exit Sub
                    End If
                    Call PrtData()
                    KeyCode = 0

            End Select
        End If
        ' KeyPr keeps the last key left unhandled; handled keys set KeyCode to 0, so KeyPr becomes
        ' 0 after them.
        KeyPr = KeyCode

    End Sub

    Private Sub Tools_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _
        Button1.Click, Button2.Click, Button3.Click

        Dim ClickedItem As ToolStripItem

        ClickedItem = eventSender
        ' Toolbar position maps to PopSelected: item 0 gives 1 (print) and item 1 gives 2 (file),
        ' matching the values PrtData tests. Item 2 leaves the form.
        Select Case ClickedItem.Owner.Items.IndexOf(ClickedItem)
            Case 0, 1
                PopSelected = ClickedItem.Owner.Items.IndexOf(ClickedItem) + 1
                Call PrtData()
            Case 2
                Call Exodos()
        End Select
    End Sub

    Private Sub FixAll()

        ' Employer and employee fields are usable only when both company bounds hold the same
        ' non-blank code. For example, "A1" to "A1" enables them, while "A1" to "A2" or two blanks
        ' disable them.
        Ycode(0).Enabled = (Ccode(0).Text = Ccode(1).Text) And Trim(Ccode(0).Text) <> ""
        Ycode(1).Enabled = Ycode(0).Enabled
        Ycode(2).Enabled = Ycode(0).Enabled
        Ecode(0).Enabled = Ycode(0).Enabled
        Ecode(1).Enabled = Ycode(0).Enabled
        Ecode(2).Enabled = Ycode(0).Enabled
        Find(2).Enabled = Ycode(0).Enabled
        Find(3).Enabled = Ycode(0).Enabled
        Find(7).Enabled = Ycode(0).Enabled
        Find(8).Enabled = Ycode(0).Enabled

        ' When the company range changes, the employer and employee bounds and patterns are reset
        ' so a filter from the previous company is not carried over.
        If (Ccode(0).Text <> Ccode(1).Text) Then
            Ycode(0).Text = ""
            Ycode(1).Text = ""
            Ycode(2).Text = StrDup(Ycode(2).MaxLength, "*")

            Yaddr(0).Text = ""
            Yaddr(1).Text = ""
            Ecode(0).Text = ""
            Ecode(1).Text = ""
            Ecode(2).Text = StrDup(Ecode(2).MaxLength, "*")
            Eepon(0).Text = ""
            Eepon(1).Text = ""
        End If

    End Sub

    Private Sub PrtData()

        Dim Rs As Recordset
        Dim KK As Integer
        Dim TmpStr As String

        Rs = New Recordset

        ' Without a fund code there is nothing to select, so the run ends before any filter is
        ' built.
        If Trim(EidTam.Text) = "" Then Exit Sub

        ' Fund 9 in the old file format needs Eidop to be exactly 8 characters after trimming.
        ' Otherwise message 5 is shown and nothing runs.
        If Len(Trim(Eidop.Text)) <> 8 And Lbprog.TamSel = 9 And NewFile.CheckState = System.Windows.Forms.CheckState.Unchecked Then
            ErrMess(5, "", "", 0)
            Exit Sub
        End If

        SqlComp = ""
        ' CompStr holds one '0' or '1' flag per company, in Cepon order. The KK-th flag picks the
        ' KK-th row, so CompStr "101" over companies X, Y, Z gives " And (Kins.Ccode='X' Or
        ' Kins.Ccode='Z')". Trimming 4 characters removes the trailing " Or ".
        If CompStr <> "" Then
            SqlComp = " And ("
            Rs.Open("Select Ccode From Company Order By Cepon", MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
            If Rs.RecordCount > 0 Then
                Rs.MoveFirst()
                KK = 1
                Do
                    If Mid(CompStr, KK, 1) = "1" Then SqlComp = SqlComp & "Kins.Ccode='" & Replace(Rs.Fields(0).Value & "", "'", "''") & "' Or "
                    Rs.MoveNext()
                    KK = KK + 1
                Loop Until Rs.EOF
            End If
            Rs.Close()
            SqlComp = VB.Left(SqlComp, Len(SqlComp) - 4) & ")"
        End If

        ' ErgStr works the same way for the employees of the first company bound, ordered by
        ' Eepon. Single quotes in codes are doubled to keep the SQL literal intact.
        If ErgStr <> "" Then
            SqlErg = " And ("
            Rs.Open("Select Ecode From Ergaz Where Ccode='" & Replace(Trim(Ccode(0).Text), "'", "''") & "' Order By Eepon", MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
            If Rs.RecordCount > 0 Then
                Rs.MoveFirst()
                KK = 1
                Do
                    If Mid(ErgStr, KK, 1) = "1" Then SqlErg = SqlErg & "Kins.Ecode='" & Replace(Rs.Fields(0).Value & "", "'", "''") & "' Or "
                    Rs.MoveNext()
                    KK = KK + 1
                Loop Until Rs.EOF
            End If
            Rs.Close()
            Rs = Nothing
            SqlErg = VB.Left(SqlErg, Len(SqlErg) - 4) & ")"
        End If

        KeyPr = 0

        Y(0) = Ycode(0).Text
        Y(1) = Ycode(1).Text
        Y(2) = Ycode(2).Text
        ' Each code group's bounds and pattern are passed to FixOria with its field width: 4 for
        ' employer and fund codes, 10 for company and employee codes. GetTameia reads the T
        ' results.
        Call FixOria(Y(0), Y(1), Y(2), 4)

        T(0) = Tcode(0).Text
        T(1) = Tcode(1).Text
        T(2) = Tcode(2).Text
        Call FixOria(T(0), T(1), T(2), 4)

        C(0) = Ccode(0).Text
        C(1) = Ccode(1).Text
        C(2) = Ccode(2).Text
        Call FixOria(C(0), C(1), C(2), 10)

        E(0) = Ecode(0).Text
        E(1) = Ecode(1).Text
        E(2) = Ecode(2).Text
        Call FixOria(E(0), E(1), E(2), 10)

        ' PopSelected 1 means print and any other value means write a file. Funds 0 and 3 ask
        ' again, through a second popup, which print to produce, and a value of 0 there cancels.
        Select Case Lbprog.TamSel
            Case 0 'Ika
                PopStr = "Τακτικές-Ασθενείας|Συγκεντρωτικά|"
                LbPopUp.ShowDialog()
                If PopSelected = 0 Then Exit Sub
                Call PrtIKA()
            Case 1 'Taxy
                Call PrtTAXY()
            Case 2 'TEAYET
                'Εδω ελέγχει να εκτυπωθεί το νεό σύστημα για τον ΕΤΑΥΕΤ για ημερομηνίες πέραν του Νοέμβριου του 2017
                'ΕΤΑΥΕΤ Από Ιαν-Νοε 2017 10,7% συμμετοχή και από Δεκ. 2017 14% συμμετοχή
                If PopSelected = 1 Then
                    Call PrtTEAYET()
                ElseIf Val(Etos.Text) = 2017 And Val(Mon(0).Text) < 12 Or Val(Etos.Text) < 2017 Then
                    Call WrtOldTEAYET()
                Else
                    Call WrtNewTEAYET()
                End If

            Case 3 'Tanpy
                PopStr = "Τακτικές-Ασθενείας|Συγκεντρωτικά|"
                LbPopUp.ShowDialog()
                If PopSelected = 0 Then Exit Sub
                Call PrtTANPY()
            Case 4 'Teaye-k
                Call PrtTEAYEK()
            Case 5 'Tatta
                If PopSelected = 1 Then
                    Call PrtTATTA()
                Else
                    Call WrtTATTA()
                End If
            Case 6 'Teax
                Call WrtTEAX()
            Case 7 'Teayfe
                If PopSelected = 1 Then
                    Call PrtTEAYFE()
                Else
                    Call WrtTEAYFE()
                End If
            Case 8 'Teapozo
                If PopSelected = 1 Then
                    Call PrtTEAPOZO()
                Else
                    Call WrtTEAPOZO()
                End If
            Case 9 'Tsmede
                If PopSelected = 1 Then
                    Call PrtEpistTsmede()
                Else
                    If NewFile.CheckState = System.Windows.Forms.CheckState.Unchecked Then
                        'Παλιό Αρχείο το “ΠΑΛΙΟ” Αρχείο Δήλωσης ΤΣΜΕΔΕ
                        Call WrtOldTSMEDE()
                    Else
                        Call WrtNew2014TSMEDE()
                    End If
                End If
            Case 10 'Teapep
                Call WrtNewTEAPEP()
            Case 11 'Taisyt
                If PopSelected = 1 Then
                    Call PrtTAISYT()
                End If
            Case 12
                Call PrtTSPEATH()
            Case 13 'EdoEap
                If NewFile.CheckState = System.Windows.Forms.CheckState.Unchecked Then
                    Call WrtOldEDOEAP()
                Else
                    If PopSelected = 1 Then
                        Call PrtNewEDOEAP()
                    Else
                        Call WrtNewEDOEAP()
                    End If
                End If
            Case 14
                If PopSelected = 1 Then
                    Call PrtTSAY()
                Else
                    Call LoadTSAYdata()
                    ' The interactive dialog opens only when LoadTSAYdata leaves ErgCnt other than
                    ' -1.
                    If ErgCnt <> -1 Then InterTsay.ShowDialog()
                End If
            Case 15
                Call WrtTEA()
        End Select
        ' Company and fund flag strings are cleared so the next run starts unfiltered unless new
        ' selections are made.
        TmpStr = "" : CompStr = "" : TamStr = ""
        Rs = Nothing
    End Sub

    Private Sub GetTameia(ByRef Tcod() As String, ByRef Tpers() As String, ByRef Tnum() As Byte, ByRef Tsum() As Integer)

        Dim Rs As Recordset
        Rs = New Recordset

        ' Clears 100 slots, or 200 when TamSel is 0, matching the 0 to 199 arrays PrtIKA passes
        ' in. Tnum and Tsum are only zeroed here, never filled.
        For I = 0 To 99 + IIf(Lbprog.TamSel = 0, 100, 0)
            Tcod(I) = ""
            Tpers(I) = ""
            Tsum(I) = 0
            Tnum(I) = 0
        Next I

        Sql = "Select Tcode,Tper,TtamEpik From Tam Where Ttameio='" & Replace(EidTam.Text, "'", "''") & "'"
        ' The code range and pattern from T apply only when the user typed something in any Tcode
        ' box; otherwise every code of the fund in EidTam is loaded.
        If Trim(Tcode(0).Text) <> "" Or Trim(Tcode(1).Text) <> "" Or Trim(Tcode(2).Text) <> "" Then
            Sql = Sql & " And Tcode>='" & Replace(T(0), "'", "''") & "' And Tcode<='" & Replace(T(1), "'", "''") & "'"
            If T(2) <> StrDup(4, "*") Then Sql = Sql & " And Tcode Like '" & Replace(T(2), "'", "''") & "'"
        End If
        Sql = Sql & " Order By Tper"
        Rs.Open(Sql, MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
        If Rs.RecordCount > 0 Then
            Rs.MoveFirst()
            I = 0
            Do
                Tcod(I) = Rs.Fields(0).Value
                Tpers(I) = Rs.Fields(1).Value
                I = I + 1
                Rs.MoveNext()
            Loop Until Rs.EOF Or I > 99 + IIf(Lbprog.TamSel = 0, 100, 0)
        End If
        Rs.Close()
        Rs = Nothing
    End Sub

    Private Sub PrtIKA()

        Dim Rs, Rs2 As Recordset
        Dim TmfRec As Kinrec
        Dim PrtOne As New Lbprint
        Dim KinDone As Boolean = False
        Rs = New Recordset
        Rs2 = New Recordset

        TmfRec.Initialize()

        Dim IsKins(1) As Boolean
        Dim Tcod(199) As String
        Dim Tpers(199) As String
        Dim Tnum(199) As Byte
        Dim Tsum(199) As Integer
        Dim Ms, Ymd, SqlKin, NewMon As String
        Dim Sums(3) As Integer
        Dim Ypo(8) As Integer
        Dim TotErg, NewErg, Asf As Integer

        Dim iK, iE, iT, SumE As Byte
        Dim SumY, Rcnt As Short

        'Έλεγχος για το αν το φιλτράρισμα έχει ώς κώδικα ταμείου
        Rcnt = 0
        ' With TamStr set, each '1' flag selects the code row at the same position among codes
        ' starting with '10'. The rows are ordered by the leading part of Cline, and EidTam takes
        ' the last 4 characters of the selected code. The fund list is then reloaded for that code
        ' and every month from Mon(0) to Mon(1) is processed.
        If TamStr <> "" Then
            Rs2.Open("Select Ccode From Codes Where Left(Ccode,2)='10' Order By Left(Cline," & Codes(10).FldLen(0) & ")", MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
            If Rs2.RecordCount > 0 Then
                Rs2.MoveFirst()
                Dim Tmf As Integer = 1
                Do
                    If Mid(TamStr, Tmf, 1) = "1" Then
                        EidTam.Text = VB.Right(Rs2.Fields(0).Value, 4)
                        Call GetTameia(Tcod, Tpers, Tnum, Tsum)
                        For iK = Val(Mon(0).Text) To Val(Mon(1).Text)
                            ' FixOneKat_PrtIKA gets the totals, fund arrays and printer object by
                            ' reference. Report lines and KinDone build up in PrtOne across every
                            ' fund and month of the run.
                            Call FixOneKat_PrtIKA(IsKins, Ms, Ymd, Rs, SqlKin, SumE, SumY, Ypo, _
                                                  iK, Sums, NewMon, TmfRec, Tcod, Tpers, Tnum, TotErg, _
                                                  NewErg, Tsum, KinDone, PrtOne, Asf, iE, iT, Rcnt)
                            ' If a month's pass leaves PopSelected at 3, it is put back to 1 so
                            ' the next month is handled the same way.
                            If PopSelected = 3 Then PopSelected = 1
                        Next iK
                    End If
                    Rs2.MoveNext()
                    Tmf = Tmf + 1
                Loop Until Rs2.EOF
            End If
            Rs2.Close()
            ' Restores the code that the Load handler sets for fund 0, since the loop above
            ' overwrote EidTam.
            EidTam.Text = "0001"
        Else
            Call GetTameia(Tcod, Tpers, Tnum, Tsum)
            For MonK As Double = Val(Mon(0).Text) To Val(Mon(1).Text)
                Call FixOneKat_PrtIKA(IsKins, Ms, Ymd, Rs, SqlKin, SumE, SumY, Ypo, _
                                      MonK, Sums, NewMon, TmfRec, Tcod, Tpers, Tnum, TotErg, _
                                      NewErg, Tsum, KinDone, PrtOne, Asf, iE, iT, Rcnt)
                If PopSelected = 3 Then PopSelected = 1 'Στην περίπτωση που επιλεγεί και πάλι εμφάνιση
            Next MonK
        End If

        ' The report is laid out at 190 columns and previewed only if some month produced data.
        ' Otherwise message 18 names the fund code in EidTam.
        If KinDone Then
            PrtOne.FixTitles(New String(" ", 189) & "|", 0, True, 1)
            PrtOne.FixTitles("    |               |                         |" & _
                             "               |                    |      |          |          |   " & _
                             "       |          |         |          |       |        |         |      |", 1, True)
            Call PrtOne.Initprint(190, 2, 0, 0, True, True, False, "", "", "")
            PrtOne.PictPages()
        Else
            ErrMess(18, "(Ταμείο : " & EidTam.Text & ")", "", 0)
        End If
        Rs2 = Nothing
        Rs = Nothing

    End Sub

End Class
