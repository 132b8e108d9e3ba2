' Recalculates employee pay movements for the fixed year 2020 and month 3 over a range of
' companies, and stores the differences as new movement records. The form collects a from/to
' company code pair and an optional code pattern. The update button calls EnhmDiast, which first
' deletes earlier difference rows for that range and then walks active companies and their
' qualifying employees. For each employee, CalcKins rebuilds a full-month record from the employee
' data and CalcDiff subtracts the stored movement from it before writing the result. KeyPr links
' KeyDown, the F3 search form and Activated, so the chosen company code is copied back when the
' form regains focus.
Imports VB = Microsoft.VisualBasic
Imports ADODB
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6


Public Class CalcEidSkop3
    ''' <summary>
    ''' Set from KeyDown at the end of every unmodified key press. Enter, Up and Down store 0, so
    ''' Activated can tell a return from the F3 search apart from ordinary navigation.
    ''' </summary>
    Dim KeyPr As Short                                                      'Οι τιμές του KeyCode απο το Form_KeyDown
    Dim FldCnt As Short                                                     'Αρίθμησης των πεδίωι στη Φόρμα.

    ''' <summary>
    ''' When the pattern box (index 2) gains focus, its whole text is selected, so typing replaces
    ''' the asterisk padding instead of appending to it.
    ''' </summary>
    Private Sub Ccode_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ccode.Enter
        Dim Index As Short = Ccode.GetIndex(eventSender)

        Select Case Index
            Case 2
                Ccode(2).SelectionStart = 0
                Ccode(2).SelectionLength = Ccode(2).MaxLength
        End Select
    End Sub

    ''' <summary>
    ''' Indexes 0 and 1 are the from/to company codes. Each is looked up in Company and its Cepon
    ''' shown in the matching Cepon box. An unknown code is wiped so no bad bound reaches EnhmDiast.
    ''' Index 2 is the code pattern, padded on the right with asterisks.
    ''' </summary>
    Private Sub Ccode_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ccode.Leave
        Dim Index As Short = Ccode.GetIndex(eventSender)
        Dim Rs As ADODB.Recordset

        Rs = New ADODB.Recordset

        Select Case Index
            Case 0, 1
                ' An empty code clears its name and skips the query entirely.
                If Trim(Ccode(Index).Text) = "" Then
                    Cepon(Index).Text = ""
                    Exit Sub
                End If
                ' Single quotes are doubled before the code is placed inside the SQL literal.
                Rs.Open("Select Cepon From Company Where Ccode='" & Replace(Trim(Ccode(Index).Text), "'", "''") & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
                If Rs.RecordCount > 0 Then
                    Cepon(Index).Text = Rs.Fields(0).Value
                Else
                    Ccode(Index).Text = ""
                    Cepon(Index).Text = ""
                End If
                Rs.Close()

            Case 2
                Ccode(2).Text = Trim(Ccode(2).Text)
                ' Pads the trimmed pattern to 10 characters, e.g. "AB" becomes "AB********".
                Ccode(2).Text = Ccode(2).Text & New String("*", 10 - Len(Ccode(2).Text))
        End Select
        Rs = Nothing
    End Sub
    Private Sub ExitBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ExitBut.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' CompSel is a shared flag: Load clears it and closing the form sets it again.
    ''' </summary>
    Private Sub CalcEidSkop3_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        CompSel = True
    End Sub
    Private Sub Exodos()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Each Find button's fifth name character is taken as the index of the code box it serves,
    ''' e.g. "Find1" gives 1. That box is focused and an F3 key press is simulated, so the search
    ''' opens exactly as if F3 had been typed there.
    ''' </summary>
    Private Sub Find_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Find.Click
        Dim AIndex As Short

        AIndex = Mid(eventSender.name, 5, 1)
        Ccode(AIndex).Focus()
        CalcEidSkop3_KeyDown(Me, New System.Windows.Forms.KeyEventArgs(Keys.F3))

    End Sub

    ''' <summary>
    ''' When KeyPr still holds F3, the form is regaining focus from the company search. The code
    ''' left in Gcode(0) is copied into the active code box and Ccode_Leave is run to fill in the
    ''' name. Focus then moves on to the next field: from box 0 to box 1, otherwise to the pattern
    ''' box.
    ''' </summary>
    Private Sub CalcEidSkop3_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
        Dim WhatInd As Short

        ' A minimized form is left untouched so focus is not moved while it is hidden.
        If Me.WindowState = FormWindowState.Minimized Then Exit Sub

        If KeyPr = Keys.F3 Then                                                 'Να πάει στην αναζήτηση;
            If Microsoft.VisualBasic.Left(ActiveControl.Name, 5) = "Ccode" Then
                WhatInd = Ccode.GetIndex(ActiveControl)
                If Trim(Gcode(0)) <> "" Then
                    Ccode(WhatInd).Text = Trim(Gcode(0))
                    Call Ccode_Leave(Ccode(WhatInd), New System.EventArgs())       'Συμπλήρωση Επωνυμίας κτλ.
                End If

                If WhatInd = 0 Then                                                     'COMPANY-FROM
                    Ccode(1).Focus()
                Else
                    Ccode(2).Focus()
                End If
            End If
        End If

        ' With no pending key (after Load, or after Enter/Up/Down), activation puts the cursor in
        ' the first code box.
        If KeyPr = 0 Then
            Ccode(0).Focus()
        End If
    End Sub


    ''' <summary>
    ''' Attached by Load to every control. Clicking anything other than a Find control or a button
    ''' re-activates the form, which runs the Activated logic above.
    ''' </summary>
    Private Sub ForAll_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim ctl As System.Windows.Forms.Control

        ctl = CType(sender, System.Windows.Forms.Control)

        If VB.Left(sender.Name, 4) <> "Find" And Not TypeOf (sender) Is System.Windows.Forms.Button Then
            Me.Activate()
        End If
    End Sub

    Private Sub Frm_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Click
        Me.Activate()
    End Sub

    Private Sub CalcEidSkop3_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        'Sets up the list that holds the controls where you want to set up the
        'Click event to run the procedure defined above.
        Dim ctlList As New List(Of System.Windows.Forms.Control)

        'List all the controls you want to assign this specific Click event, just
        'add more controls in the follow code
        Dim stp As Windows.Forms.Control = Me.GetNextControl(Me, True)

        ' GetNextControl walks the controls in tab order, starting from the form itself. The loop
        ' stops when it returns Nothing, so every reachable control gets the shared Click handler.
        ctlList.Add(stp)
        Do Until stp Is Nothing
            stp = Me.GetNextControl(stp, True)
            If Not stp Is Nothing Then
                ctlList.Add(stp)
            End If
        Loop

        For Each ctl As System.Windows.Forms.Control In ctlList
            AddHandler ctl.Click, AddressOf ForAll_Click
        Next

 
' Places the form at a fixed offset given in twips, converted to pixels.
Me.Top = VB6.TwipsToPixelsY(150)
Me.Left = VB6.TwipsToPixelsX(160)

        KeyPr = 0
        CompSel = False
        FixColors(Me)                                                           'Παίρνει και συμμορφώνει τα χρώματα της Φόρμας.
        CountCtrls(Me, FldCnt)                                                  'Αρίθμησης των πεδίωι στη Φόρμα.

        Warn.BackColor = System.Drawing.ColorTranslator.FromHtml("&H80FFFF")

        ' Fills the pattern box with asterisks up to its MaxLength. When that is 10 characters,
        ' this is the value EnhmDiast treats as no pattern filter.
        Ccode(2).Text = New String("*", Ccode(2).MaxLength)
        ' When Scomp is set, both bounds become that one company, so the run covers just that
        ' company. Ccode_Leave is called by hand to validate each bound and show its name.
        If Scomp <> "" Then 'CALL for a specific Company
            Ccode(0).Text = Scomp
            Call Ccode_Leave(Ccode(0), New System.EventArgs())
            Ccode(1).Text = Scomp
            Call Ccode_Leave(Ccode(1), New System.EventArgs())
        End If
    End Sub


    Private Sub CalcEidSkop3_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        ' Modifier keys sit in the high word of KeyData, so this is 0 only with no Shift/Ctrl/Alt.
        ' For example, Shift+F3 gives 1 and is ignored by the Select below.
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        If Shift = 0 Then
            Select Case KeyCode
                Case Keys.Enter
                    eventArgs.Handled = True
                    ' Enter and Down both move forward through the FldCnt counted fields from the
                    ' current TabIndex; Up moves back. KeyCode is zeroed so KeyPr records no
                    ' pending search.
                    Call Lbmodule.KeyDown(Me, FldCnt, Me.ActiveControl.TabIndex, True)
                    KeyCode = 0

                Case System.Windows.Forms.Keys.Up
                    eventArgs.Handled = True
                    Call Lbmodule.KeyUp(Me, FldCnt, Me.ActiveControl.TabIndex, True)
                    KeyCode = 0

                Case System.Windows.Forms.Keys.Down
                    eventArgs.Handled = True
                    Call Lbmodule.KeyDown(Me, FldCnt, Me.ActiveControl.TabIndex, True)
                    KeyCode = 0

                Case Keys.Escape
                    eventArgs.Handled = True
                    Call Exodos()

                ' The search form is opened only from the two company boxes (index 0 or 1), never
                ' from the pattern box. KeyPr becomes F3 below, so Activated will pick up the
                ' selection.
                Case System.Windows.Forms.Keys.F3
                    eventArgs.Handled = True
                    If Microsoft.VisualBasic.Left(ActiveControl.Name, 5) = "Ccode" AndAlso (Ccode.GetIndex(ActiveControl) <= 1) Then
                        LbCompSrch.MdiParent = Main
                        LbCompSrch.Show()
                    End If

            End Select
        End If
        KeyPr = KeyCode
    End Sub

    ''' <summary>
    ''' Runs the whole update. The bounds are normalized by LbEktyp.FixOria and quote-escaped.
    ''' Existing rows with codes 9, 10 or 11 for 2020/3 are deleted from Kins, KinsIst and KinsApd
    ''' in that range. Each active company is then processed, and the progress bar advances one step
    ''' per company. Deleting first means a rerun replaces the earlier results instead of adding to
    ''' them.
    ''' </summary>
    Public Sub EnhmDiast()                              'Ενημέρωση Δεδομένων Θέσεων
        Dim Rs1 As ADODB.Recordset
        Dim Rs2 As ADODB.Recordset
        Dim Rsa() As ADODB.Recordset
        Dim Command As String
        Dim Oria(2) As String
        Dim ExitSub As Boolean

        On Error GoTo ErrHnd

        ReDim Rsa(1)
        Rs1 = New ADODB.Recordset
        Rs2 = New ADODB.Recordset
        ' Rsa(1) and Rs2 are the same recordset, so CalcKins reads the current employee row
        ' through the Rs2 argument.
        Rsa(0) = Rs1 : Rsa(1) = Rs2
        ExitSub = False

        Oria(0) = Ccode(0).Text : Oria(1) = Ccode(1).Text : Oria(2) = Ccode(2).Text
        Call LbEktyp.FixOria(Oria(0), Oria(1), Oria(2), 10)
        Oria(0) = Replace(Oria(0), "'", "''")
        Oria(1) = Replace(Oria(1), "'", "''")
        Oria(2) = Replace(Oria(2), "'", "''")

        Command = "Delete From Kins Where Ketos=2020 And Kmonth=3 And Kapod In (9,10,11) And Ccode>='" & Oria(0) & "' And Ccode<='" & Oria(1) & "'"
        ' The Like filter is added only when the pattern differs from ten asterisks. The same test
        ' is repeated for each statement, so the deletes and the company select cover the same
        ' companies.
        If (Ccode(2).Text <> New String("*", 10)) Then
            Command = Command & " And Ccode Like '" & Oria(2) & "'"
        End If
        MisCon.Execute(Command)
        Command = "Delete From KinsIst Where Ietos=2020 And Imonth=3 And Iapod In (9,10,11) And Ccode>='" & Oria(0) & "' And Ccode<='" & Oria(1) & "'"
        If (Ccode(2).Text <> New String("*", 10)) Then
            Command = Command & " And Ccode Like '" & Oria(2) & "'"
        End If
        MisCon.Execute(Command)
        Command = "Delete From KinsApd Where Aetos=2020  And Amonth=3 And AapodType In (9,10,11) And Ccode>='" & Oria(0) & "' And Ccode<='" & Oria(1) & "'"
        If (Ccode(2).Text <> New String("*", 10)) Then
            Command = Command & " And Ccode Like '" & Oria(2) & "'"
        End If
        MisCon.Execute(Command)

        KeyPr = 0
        Command = "Select Ccode From Company Where Cactive=1 And Ccode>='" & Oria(0) & "' And Ccode<='" & Oria(1) & "'"
        If (Ccode(2).Text <> New String("*", 10)) Then
            Command = Command & " And Ccode Like '" & Oria(2) & "'"
        End If
        Command = Command & "Order By Ccode"
        Rsa(0).Open(Command, MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
        If Rsa(0).RecordCount > 0 Then
            Probar.Minimum = 0
            Probar.Maximum = Rsa(0).RecordCount
            Probar.Value = 0
            Rsa(0).MoveFirst()
            Do
                ' Loads company-wide data for the current company before its employees are
                ' calculated.
                LoadDtComp(Rsa(0).Fields(0).Value, 2020)
                ExitSub = False
                ' Selects employees that meet the flag conditions and have a date row whose Dapol
                ' is blank or not earlier than '20200501'. The comparison is on the yyyymmdd text.
                Command = "Select Ergaz.* From Ergaz Where Ccode='" & Rsa(0).Fields(0).Value & "' And Eypalorom<=2 And Eoikodom=0 And Ekyliom=0 And Ecalctype<>3 And Exists (Select Dapol From ErgDates Where ErgDates.Ccode=Ergaz.Ccode And ErgDates.Ecode=Ergaz.Ecode And (Rtrim(Dapol)='' Or Dapol>='20200501')) "
                Command = Command & "Order By Ccode,Ecode"
                Rsa(1).Open(Command, MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
                If Rsa(1).RecordCount > 0 Then
                    Rsa(1).MoveFirst()
                    Do
                        Call CalcKins(Rs2, ExitSub)
                        ' ExitSub, set by CalcDiff on inconsistent days, stops only this company's
                        ' employee loop. The outer loop moves on to the next company.
                        If (ExitSub) Then Exit Do
                        Rsa(1).MoveNext()
                    Loop Until Rsa(1).EOF
                End If
                Rsa(1).Close()
                Rsa(0).MoveNext()
                Probar.Value = Probar.Value + 1
            Loop Until Rsa(0).EOF
        End If
        Rsa(0).Close() : Rsa(0) = Nothing : Rsa(1) = Nothing
        ' Execution also falls through to ErrHnd on success. There Err.Number is 0, so only a real
        ' error shows a message and closes whichever recordsets are still open.
        ErrMess(27, "", "", 0)
ErrHnd:
        If Err.Number <> 0 Then
            MsgBox(Err.Description, MsgBoxStyle.Critical Or MsgBoxStyle.MsgBoxSetForeground, "ΠΡΟΣΟΧΗ")
            If Rs2.State <> ADODB.ObjectStateEnum.adStateClosed Then Rs2.Close()
            If Rs1.State <> ADODB.ObjectStateEnum.adStateClosed Then Rs1.Close()
        End If
    End Sub

    ''' <summary>
    ''' Handles one employee, taking the Ccode and Ecode from the first two fields of Rslt1. The
    ''' stored movement Kin is loaded with Kapod 0, or with Kapod 6 when none exists. A second
    ''' record, KinErg2, is recalculated from the employee master with the start/end dates cleared
    ''' and Iekath 3. CalcDiff then stores KinErg2 minus Kin.
    ''' </summary>
    Private Sub CalcKins(ByRef Rslt1 As ADODB.Recordset, ByRef ExitSub As Boolean)          'Υπολογισμός Κινήσεων Θέσεων
        Dim Rslt2 As ADODB.Recordset
        Dim Kin As Kinrec
        Dim KinErg2 As Kinrec
        Dim iMissthNom, iMonthTo, imonth As Integer
        Dim Calculated As Boolean

        Kin.Initialize() : KinErg2.Initialize()
        Rslt2 = New ADODB.Recordset
        Calculated = False
        For imonth = 3 To 3
            Kin.Ccode = Rslt1.Fields(0).Value
            Kin.Ecode = Rslt1.Fields(1).Value
            Kin.Ketos = 2020 : Kin.Kmonth = imonth
            Kin.Kapod = 0
            Call LoadKinKin(Kin, False, True, True, True, False, False, False, False)                            'Άμα το Kin είναι κενό (Kin.Ketos=0) τότε δεν υπάρχει Κίνηση.
            ' LoadKinKin leaves Ketos at 0 when no movement is found, which triggers the retry
            ' with Kapod 6.
            If (Kin.Ketos = 0) Then
                Kin.Ccode = Rslt1.Fields(0).Value
                Kin.Ecode = Rslt1.Fields(1).Value
                Kin.Ketos = 2020 : Kin.Kmonth = imonth   'Βάλε και τα στοιχεία των συμψηφισμών, για να λάβεις υπ'όψιν και τις αλλαγές οριων (Απομάκρυνση, Μήνας Έναρξης, Μήνας Λήξης)
                Kin.Kapod = 6
                Call LoadKinKin(Kin, False, True, True, True, False, False, False, False)
            End If
            ' Reset to 0 after a possible Kapod 6 load, so CalcDiff always writes Kapod 0 + 9 = 9
            ' from this month.
            Kin.Kapod = 0

            KinErg2.Ketos = 2020 : KinErg2.Kmonth = imonth : KinErg2.Kapod = 0
            If Kin.Ketos <> 0 Then                          'Εντοπισμός Αλλαγών Τακτικών
                ' Only employees with a start or end date inside the stored movement are
                ' recalculated; all others produce no difference row.
                If Trim(Kin.Iapenerg) <> "" Or Trim(Kin.Ienerg) <> "" Then
                    Kin.Khours(0) = 0 : Kin.Khours(1) = 0 : Kin.Khours(2) = 0 : Kin.Khours(3) = 0 : Kin.Khours(4) = 0 : Kin.Khours(5) = 0
                    ' When Kprim or Kisol are set, they and their year/month pairs are cleared and
                    ' CalcAPI is rerun before CalcMis, so the stored side is recomputed without
                    ' them.
                    If Kin.Kprim <> 0 Or Kin.Kisol <> 0 Then
                        Kin.Kprim = 0 : Kin.Kisol = 0
                        Kin.KprEt(0) = 0 : Kin.KprEt(1) = 0 : Kin.KprMon(0) = 0 : Kin.KprMon(1) = 0
                        Kin.KisEt(0) = 0 : Kin.KisEt(1) = 0 : Kin.KisMon(0) = 0 : Kin.KisMon(1) = 0
                        Call CalcAPI(Kin, False, False, False)
                    End If
                    Call CalcMis(Kin, 1, False, True, False)
                    Calculated = True

                    Call LoadKinErg(KinErg2, Rslt1, True, False, True, False, False)
                    ' The master record takes Kin's schedule if it differs, so both sides are
                    ' computed on the same working pattern.
                    If KinErg2.Iorario <> Kin.Iorario Then
                        KinErg2.Iorario = Kin.Iorario : KinErg2.Iplhres = Kin.Iplhres : KinErg2.Ifull = Kin.Ifull : KinErg2.Iweek = Kin.Iweek
                        Call LoadKinOrario(KinErg2, True)
                    End If

                    ' Clearing the dates before InitMisth and CalcMis makes KinErg2 a full-month
                    ' calculation. The dates are put back afterwards so CalcDiff can write
                    ' Aapo/Aeos from them.
                    KinErg2.Iapenerg = "" : KinErg2.Ienerg = "" : KinErg2.Iekath = 3
                    Call InitMisth(KinErg2, Rslt1, True, True, False)
                    Call CalcMis(KinErg2, 1, False, False, False)

                    KinErg2.Iapenerg = Kin.Iapenerg : KinErg2.Ienerg = Kin.Ienerg
                    Call CalcDiff(Kin, KinErg2, ExitSub)
                    If ExitSub Then Exit Sub
                End If
            Else    'Kin.Ketos=0.Yπάρχει αλλαγή στοιχείων Εργαζομένου κατά την διάρκεια του μήνα
                ' With no stored movement, the start/end dates come from LoadEnergDates, and the
                ' schedule is taken from a KinsIst row with Iapod 0 or 6 when one exists.
                Call LoadKinErg(KinErg2, Rslt1, True, False, True, False, False)
                LoadEnergDates(KinErg2.Ccode, KinErg2.Ecode, 2020, 3, KinErg2.Iapenerg, KinErg2.Ienerg, True, KinErg2.Iepan)
                If Trim(KinErg2.Iapenerg) <> "" Or Trim(KinErg2.Ienerg) <> "" Then
                    Rslt2.Open("Select Iorario,Iplhres,Ifull,Iweek From KinsIst Where Ccode='" & Rslt1.Fields(0).Value & "' And Ecode='" & Rslt1.Fields(1).Value & "' And Ietos=2020 And Imonth=3 And Iapod In (0,6)", MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
                    If Rslt2.RecordCount > 0 Then
                        If KinErg2.Iorario <> Trim(Rslt2.Fields(0).Value) Then
                            KinErg2.Iorario = Rslt2.Fields(0).Value : KinErg2.Iplhres = Rslt2.Fields(1).Value : KinErg2.Ifull = Rslt2.Fields(2).Value : KinErg2.Iweek = Rslt2.Fields(3).Value
                            Call LoadKinOrario(KinErg2, True)
                        End If
                    End If
                    Rslt2.Close()
                    Calculated = True

                    ' Kin keeps the found dates, while KinErg2 is recalculated over the full month
                    ' as in the other branch.
                    Kin.Iapenerg = KinErg2.Iapenerg : Kin.Ienerg = KinErg2.Ienerg
                    KinErg2.Iapenerg = "" : KinErg2.Ienerg = "" : KinErg2.Iekath = 3
                    Call InitMisth(KinErg2, Rslt1, True, True, False)
                    Call CalcMis(KinErg2, 1, False, False, False)

                    KinErg2.Iapenerg = Kin.Iapenerg : KinErg2.Ienerg = Kin.Ienerg
                    Call CalcDiff(Kin, KinErg2, ExitSub)
                    If ExitSub Then Exit Sub
                End If
            End If

            If imonth = 4 And Calculated = True Then        'Υπολογισμός μόνο Απολαβών(Αν υπάρχουν) για τις διαφορές των Επιδομάτων
                Kin.Ccode = Rslt1.Fields(0).Value
                Kin.Ecode = Rslt1.Fields(1).Value
                Kin.Ketos = 2020 : Kin.Kmonth = 4 : Kin.Kapod = 1
                Call LoadKinKin(Kin, False, True, True, True, False, False, False, False)
                KinErg2.Ketos = 2020 : KinErg2.Kmonth = 4 : KinErg2.Kapod = 1
                Call LoadKinErg(KinErg2, Rslt1, True, False, True, False, False)
                LoadEnergDates(KinErg2.Ccode, KinErg2.Ecode, 2020, 4, KinErg2.Iapenerg, KinErg2.Ienerg, True, KinErg2.Iepan)
                If KinErg2.Iorario <> Kin.Iorario Then
                    KinErg2.Iorario = Kin.Iorario : KinErg2.Iplhres = Kin.Iplhres : KinErg2.Ifull = Kin.Ifull : KinErg2.Iweek = Kin.Iweek
                    Call LoadKinOrario(KinErg2, True)
                End If
                KinErg2.Iekath = 3

                Call CalcDays(KinErg2, iMissthNom, iMonthTo, True, False, True, True, False, True, True, True)
                Call CalcHmAsf(KinErg2)
                Call CalcMis(KinErg2, 1, False, False, False)
                Call CalcDiff(Kin, KinErg2, ExitSub)
                If ExitSub Then Exit Sub
            End If

        Next imonth
        Rslt2 = Nothing

    End Sub

    ''' <summary>
    ''' Turns CalcKin into the difference CalcKin minus Kin, field by field. Hours, values, benefit
    ''' amounts and KprosDoro are floored at zero; the other totals may go negative. Payment packets
    ''' are then merged and reduced by Kin's matching packets. The record is written with Kapod =
    ''' Kin.Kapod + 9, and only when the day difference Khmeres is non-zero.
    ''' </summary>
    Private Sub CalcDiff(ByRef Kin As Kinrec, ByRef CalcKin As Kinrec, ByRef ExitSub As Boolean)
        Dim i As Short, j As Short

        CalcKin.Khmeres = CalcKin.Khmeres - Kin.Khmeres : CalcKin.Khour = CalcKin.Khour - Kin.Khour : CalcKin.Kdays = CalcKin.Kdays - Kin.Kdays
        For i = 0 To 29
            If i <= 11 Then
                CalcKin.Khours(i) = CalcKin.Khours(i) - Kin.Khours(i) : If CalcKin.Khours(i) < 0 Then CalcKin.Khours(i) = 0
                CalcKin.Kaxia(i) = CalcKin.Kaxia(i) - Kin.Kaxia(i) : If CalcKin.Kaxia(i) < 0 Then CalcKin.Kaxia(i) = 0
                CalcKin.KposAxia(i, 0) = CalcKin.KposAxia(i, 0) - Kin.KposAxia(i, 0) : CalcKin.KposAxia(i, 1) = CalcKin.KposAxia(i, 1) - Kin.KposAxia(i, 1)
                CalcKin.KergazAx(i, 0) = CalcKin.KergazAx(i, 0) - Kin.KergazAx(i, 0) : CalcKin.KergodAx(i, 0) = CalcKin.KergodAx(i, 0) - Kin.KergodAx(i, 0)
            End If
            If i <= 4 Then CalcKin.KepidAxia(i) = CalcKin.KepidAxia(i) - Kin.KepidAxia(i) : If CalcKin.KepidAxia(i) < 0 Then CalcKin.KepidAxia(i) = 0
            ' Both columns of the stored Ksposo are taken off column 0 of the recalculated one.
            CalcKin.Ksposo(i, 0) = CalcKin.Ksposo(i, 0) - Kin.Ksposo(i, 0) - Kin.Ksposo(i, 1)
        Next i
        CalcKin.KepidAx = CalcKin.KepidAx - Kin.KepidAx
        ' Kaxia3 and Kepidoma of the stored record are subtracted from the salary as well, not
        ' only Kmisthos.
        CalcKin.Kmisthos = CalcKin.Kmisthos - Kin.Kmisthos - Kin.Kaxia3 - Kin.Kepidoma
        CalcKin.KprosDoro = CalcKin.KprosDoro - Kin.KprosDoro : If CalcKin.KprosDoro < 0 Then CalcKin.KprosDoro = 0
        CalcKin.Keee = 0 : CalcKin.Kmee(0) = CalcKin.Kmee(0) - Kin.Kmee(0) : CalcKin.Kmee(1) = CalcKin.Kmee(1) - Kin.Kmee(1)
        CalcKin.KapodTakt = CalcKin.KapodTakt - Kin.KapodTakt : CalcKin.KapodEk = CalcKin.KapodEk - Kin.KapodEk

        'Διαγραφή Απλήρωτων σε Απολαβές-Συμμετοχές Εργοδοτών (Το πακέτο και για διαφορές, δεν πρέπει να εμφανίζεται στις ΑΠΔ)
        For i = 0 To 58
            ' Later entries with the same Apaket are folded into the first one and marked with
            ' Atype -1. For example, two active entries of packet P with 10 and 5 days leave one
            ' entry of 15 days. Its Aapo/Aeos are blanked and Aeee zeroed.
            If CalcKin.Atype(i) <> -1 Then
                For j = i + 1 To 59
                    If CalcKin.Apaket(i) = CalcKin.Apaket(j) And CalcKin.Atype(j) <> -1 Then
                        CalcKin.Adays(i) = CalcKin.Adays(i) + CalcKin.Adays(j)
                        CalcKin.Aapod(i) = CalcKin.Aapod(i) + CalcKin.Aapod(j)
                        CalcKin.AergazAx(i) = CalcKin.AergazAx(i) + CalcKin.AergazAx(j)
                        CalcKin.AergodAx(i) = CalcKin.AergodAx(i) + CalcKin.AergodAx(j)
                        CalcKin.Aeee(i) = 0
                        CalcKin.Amee(i) = CalcKin.Amee(i) + CalcKin.Amee(j)
                        CalcKin.Aapo(i) = "" : CalcKin.Aeos(i) = ""
                        CalcKin.Atype(j) = -1
                    End If
                Next j
            End If
        Next i
        'Αφαίρεσε απο κάθε απλήρωτο ενός συμψηφισμού, την αποζημίωση του απλήρωτου Kin για το Ίδιο Απλήρωτο
        For i = 0 To 59
            ' Blank packet names are skipped. A Kin entry matches by packet, and by the same type
            ' or Kin type 6.
            If Trim(CalcKin.Apaket(i)) <> "" Then
                For j = 0 To 59
                    If CalcKin.Apaket(i) = Kin.Apaket(j) And (CalcKin.Atype(i) = Kin.Atype(j) Or Kin.Atype(j) = 6) Then
                        ' Fewer recalculated days than stored means the difference would be
                        ' negative. The user is warned, and ExitSub aborts this employee's write
                        ' and the caller's loop.
                        If CalcKin.Adays(i) < Kin.Adays(j) Then
                            MsgBox("Λανθασμένες ημέρες Α.Π.Δ. - Εργαζόμενος " & CalcKin.Ecode, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
                            ExitSub = True : Exit Sub
                        End If
                        CalcKin.Adays(i) = CalcKin.Adays(i) - Kin.Adays(j)
                        CalcKin.Aapod(i) = CalcKin.Aapod(i) - Kin.Aapod(j)
                        CalcKin.AergazAx(i) = CalcKin.AergazAx(i) - Kin.AergazAx(j)
                        CalcKin.AergodAx(i) = CalcKin.AergodAx(i) - Kin.AergodAx(j)
                        CalcKin.Aeee(i) = 0 : CalcKin.Amee(i) = CalcKin.Amee(i) - Kin.Amee(j)
                        ' An entry whose employee and employer amounts both net to zero is dropped
                        ' by setting Atype to -1.
                        If CalcKin.AergazAx(i) + CalcKin.AergodAx(i) = 0 Then CalcKin.Atype(i) = -1
                    End If
                Next j

                ' Iapenerg and Ienerg are read as yyyymmdd. A date inside the record's own year
                ' and month becomes ddmmyyyy, e.g. "20200315" gives "15032020" for Kmonth 3 of
                ' 2020.
                If Val(Mid(CalcKin.Iapenerg, 5, 2)) = CalcKin.Kmonth And Val(Mid(CalcKin.Iapenerg, 1, 4)) = CalcKin.Ketos Then
                    CalcKin.Aapo(i) = Mid(CalcKin.Iapenerg, 7, 2) & Mid(CalcKin.Iapenerg, 5, 2) & Mid(CalcKin.Iapenerg, 1, 4)
                End If
                If Val(Mid(CalcKin.Ienerg, 5, 2)) = CalcKin.Kmonth And Val(Mid(CalcKin.Ienerg, 1, 4)) = CalcKin.Ketos Then
                    CalcKin.Aeos(i) = Mid(CalcKin.Ienerg, 7, 2) & Mid(CalcKin.Ienerg, 5, 2) & Mid(CalcKin.Ienerg, 1, 4)
                End If
            End If
        Next i

        CalcKin.Kapod = Kin.Kapod + 9
        ' The four writes run in order, and are skipped entirely when the day difference is zero.
        If CalcKin.Khmeres <> 0 Then
            Call InsertBasics(CalcKin)
            Call UpdateKins(CalcKin)
            Call UpdateKinsIst(CalcKin)
            Call UpdateKinsApd(CalcKin)
        End If
    End Sub


    ''' <summary>
    ''' The update starts only when the user answers Yes to the confirmation, which asks for the
    ''' month's regular movements to have been entered already.
    ''' </summary>
    Private Sub UpdBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles UpdBut.Click
        If MsgBox("Το πρόγραμμα θα ενημερώσει με κινήσεις τις διαφορές των τακτικών του Μαρτίου λόγω αναστολών. " & _
                  "ΠΡΕΠΕΙ ΝΑ ΕΧΕΤΕ ΚΑΤΑΧΩΡΗΣΕΙ ΗΔΗ ΤΙΣ ΚΙΝΗΣΕΙΣ ΤΑΚΤΙΚΩΝ ΤΟΥ 3ΟΥ ΜΗΝΑ, ΠΟΥ ΑΦΟΡΟΥΝ ΤΟ ΕΡΓΟΔΟΤΗ.", _
                  MsgBoxStyle.YesNo Or MsgBoxStyle.Critical, "") = MsgBoxResult.Yes Then       'Σιγουρά;
            Call EnhmDiast()
        End If
    End Sub
End Class
