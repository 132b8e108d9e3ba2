' Lists employees whose contract dates fall within a few days after a chosen reference date, and
' sends them to a print-preview form as one line per action and deadline. The user enters a
' from/to company code range, an optional code pattern padded with asterisks, and the reference
' date; F10 or a toolbar button runs PrtData. The one recordset field is shared by the
' company-name lookups in Ccode_Leave and by PrtData, so each must close it before the other opens
' it. The KeyPr field carries the last unhandled key from KeyDown to Activated, which lets the
' form pick up the code chosen in the company search form after F3.
Imports ADODB
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Public Class CheckYEKA
    ''' <summary>
    ''' Shared by Ccode_Leave and PrtData; closed after each use and set to Nothing on closing,
    ''' which makes later Leave events skip the lookup.
    ''' </summary>
    Dim RstRslt As New ADODB.Recordset
    ''' <summary>
    ''' KeyPr keeps the key code left by KeyDown, which is 0 after a handled navigation or print
    ''' key; FldCnt is filled by CountCtrls and passed to the Lbmodule navigation calls.
    ''' </summary>
    Dim KeyPr, FldCnt As Short
    'KeyPr To hold Keypress

    Private Sub ForAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim ctl As Control

        ctl = sender
        ' Clicks on controls named Find... and on Buttons leave activation alone; any other
        ' control click activates this form so its Activated logic runs.
        If Microsoft.VisualBasic.Left(sender.Name, 4) <> "Find" Then
            If Not TypeOf sender Is Button Then Me.Activate()
        End If
    End Sub

    Private Sub Frm_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Click
        Me.Activate()
    End Sub

    Sub CheckYEKA_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim clist = New List(Of Control)
        ' Walks the controls in tab order, so each one, including nested ones, gets the shared
        ' click handler.
        Dim Ctl As Control = Me.GetNextControl(Me, True)
        clist.Add(Ctl)
        Do While Not Ctl Is Nothing
            Ctl = Me.GetNextControl(Ctl, True)

            If Not Ctl Is Nothing Then clist.Add(Ctl)
        Loop
        For Each Ctl In clist
            AddHandler Ctl.Click, AddressOf ForAll_Click
        Next

        ' Twips are converted so the form opens at the same offset from its parent as in twip
        ' units.
        Me.Top = VB6.TwipsToPixelsY(150) : Me.Left = VB6.TwipsToPixelsX(160)
        ' KeyPr 0 makes the first Activated event put focus on the first code box; the CompSel
        ' flag set here is set back to True in FormClosing.
        KeyPr = 0 : Lbprog.CompSel = False
        Tools.Items(1).Visible = False
        Call LoadPrtImages(Me, 0, ImgLst, Tools)
        Call FixColors(Me)
        Call CountCtrls(Me, FldCnt)
        DtAnaf.Text = Format(Sdate, "dd/MM/yyyy")

        ' The pattern box starts as all asterisks, which PrtData reads as no pattern filter.
        Ccode(2).Text = New String("*", Ccode(2).MaxLength)
        If Scomp <> "" Then
            ' A preset company code fills both range ends, and calling Leave directly fills each
            ' name box as if the user had tabbed out.
            Ccode(0).Text = Scomp : Call Ccode_Leave(Ccode(0), New System.EventArgs())
            Ccode(1).Text = Scomp : Call Ccode_Leave(Ccode(1), New System.EventArgs())
        End If
    End Sub

    Private Sub CheckYEKA_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
        If Me.WindowState = FormWindowState.Minimized Then Exit Sub
        ' On return from the company search, the chosen code is taken from
        ' Gcode(0) and focus moves to the next field.
        If KeyPr = System.Windows.Forms.Keys.F3 Then
            If Microsoft.VisualBasic.Left((Me.ActiveControl.Name), 5) = "Ccode" Then
                If Trim(Gcode(0)) <> "" Then
                    ' Gcode(0) is filled by the search form; running Leave looks up the name and
                    ' clears both boxes if the code is unknown.
                    Ccode(Ccode.GetIndex(Me.ActiveControl)).Text = Trim(Gcode(0))
                    Call Ccode_Leave(Ccode(Ccode.GetIndex(Me.ActiveControl)), New System.EventArgs())
                End If

                ' After the from-code the cursor moves to the to-code, and after the to-code it
                ' moves to the pattern box.
                If Ccode.GetIndex(Me.ActiveControl) = 0 Then
                    Ccode(1).Focus()
                Else
                    Ccode(2).Focus()
                End If
            End If
        End If

        ' KeyPr is 0 on first load and after Enter, arrows or F10, so those activations bring
        ' focus back to the from-code box.
        If KeyPr = 0 Then
            Ccode(0).Focus()
        End If
    End Sub

    Private Sub CheckYEKA_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        ' Modifier flags sit above bit 16 of KeyData, so Shift is nonzero whenever Shift, Ctrl or
        ' Alt is held, and then no key below is handled.
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        'H0 To reset KeyCode and clear keyboard
        If Shift = 0 Then
            Select Case KeyCode
                Case System.Windows.Forms.Keys.Enter 'Enter
                    eventArgs.Handled = True
                    Call Lbmodule.KeyDown(Me, FldCnt, Me.ActiveControl.TabIndex, True)
                    ' Handled keys reset to 0 so Activated does not treat them as a return from
                    ' search; Escape and F3 keep their codes.
                    KeyCode = &H0
                Case System.Windows.Forms.Keys.Up 'Up Arrow
                    eventArgs.Handled = True
                    Call Lbmodule.KeyUp(Me, FldCnt, Me.ActiveControl.TabIndex, True)
                    KeyCode = &H0
                Case System.Windows.Forms.Keys.Down 'Down Arrow 
                    eventArgs.Handled = True
                    Call Lbmodule.KeyDown(Me, FldCnt, Me.ActiveControl.TabIndex, True)
                    KeyCode = &H0
                Case System.Windows.Forms.Keys.Escape 'Escape
                    eventArgs.Handled = True
                    Call Exodos()
                Case System.Windows.Forms.Keys.F3 'F3 Find
                    eventArgs.Handled = True
                    ' Search opens only from the two range boxes (index 0 or 1), not from the
                    ' pattern box.
                    If Microsoft.VisualBasic.Left((Me.ActiveControl.Name), 5) = "Ccode" AndAlso Ccode.GetIndex(Me.ActiveControl) <= 1 Then
                        LbCompSrch.MdiParent = Main
                        LbCompSrch.Show()
                    End If
                Case System.Windows.Forms.Keys.F10 'F10 Print
                    eventArgs.Handled = True
                    Call PrtData()
                    KeyCode = &H0
            End Select
        End If
        ' Read by Activated when the search form closes and this form becomes active again.
        KeyPr = KeyCode
    End Sub

    Private Sub CheckYEKA_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' Setting the recordset to Nothing makes Ccode_Leave exit early when focus leaves a code
        ' box during closing.
        RstRslt = Nothing
        Lbprog.CompSel = True
    End Sub

    Private Sub Exodos()
        Me.Close()
    End Sub

    Private Sub Find_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Find.Click
        ' The index is the fifth character of the button name, e.g. Find1 gives 1, so the button
        ' must be named Find plus a single digit.
        Dim Index As Short = CShort(Mid(eventSender.name, 5, 1))
        Ccode(Index).Focus()
        ' Reuses the F3 path with focus already on the matching code box, so the box-name and
        ' index checks in KeyDown pass.
        Call CheckYEKA_KeyDown(Me, New System.Windows.Forms.KeyEventArgs(System.Windows.Forms.Keys.F3))
    End Sub

    Private Sub Ccode_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ccode.Enter
        Dim Index As Short = Ccode.GetIndex(eventSender)

        If (Index = 2) Then
            ' Selects the whole pattern so typing replaces the asterisks instead of adding to
            ' them.
            Ccode(2).SelectionStart = 0 : Ccode(2).SelectionLength = Ccode(2).MaxLength
        End If
    End Sub

    Private Sub Ccode_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ccode.Leave
        If IsNothing(RstRslt) Then
            Exit Sub
        End If

        Dim Index As Short = Ccode.GetIndex(eventSender)

        Select Case Index
            Case 0, 1
                If Trim(Ccode(Index).Text) = "" Then
                    Cepon(Index).Text = ""
                Else
                    ' The code is sent as a bound parameter; a keyset cursor is used so
                    ' RecordCount is available.
                    RstRslt.Open(NewCmd("Select Cepon From Company Where Ccode=?", Trim(Ccode(Index).Text)), , ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
                    If RstRslt.RecordCount > 0 Then
                        Cepon(Index).Text = RstRslt.Fields(0).Value
                    Else
                        ' An unknown code is cleared along with its name, so only codes that exist
                        ' in Company stay in the range boxes.
                        Ccode(Index).Text = ""
                        Cepon(Index).Text = ""
                    End If
                    RstRslt.Close()
                End If
            Case 2
                Ccode(2).Text = Trim(Ccode(2).Text)
                ' Pads the pattern to 10 with asterisks, e.g. "12" becomes "12********"; an empty
                ' box becomes ten asterisks again, which means no filter.
                Ccode(2).Text = Ccode(2).Text & New String("*", 10 - Len(Ccode(2).Text))
        End Select
    End Sub

    Private Function NewCmd(ByVal CmdText As String, ByVal ParamArray PrmVals() As String) As ADODB.Command
        Dim Cmd As New ADODB.Command
        Dim I As Integer

        Cmd.ActiveConnection = MisCon
        Cmd.CommandText = CmdText
        ' Parameters are appended in order and match the ? marks by position; with no values
        ' UBound is -1 and the loop does not run.
        For I = 0 To UBound(PrmVals)
            ' The size is the value's length but at least 1, so an empty string still gets a
            ' parameter size above zero.
            Cmd.Parameters.Append(Cmd.CreateParameter("P" & I, ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, Math.Max(1, Len(PrmVals(I))), PrmVals(I)))
        Next
        Return Cmd
    End Function

    Private Sub Cal_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Cal.Click
        ' The calendar dialog is modal; the chosen date is read from Wdate after it closes.
        Lbcalendar.ShowDialog()
        DtAnaf.Text = Wdate
    End Sub

    Private Sub DtAnaf_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DtAnaf.Enter
        DtAnaf.SelectionStart = 0 : DtAnaf.SelectionLength = DtAnaf.MaxLength
    End Sub

    Private Sub DtAnaf_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DtAnaf.Leave
        Dim DTest As String = Trim(DtAnaf.Text)

        ' Text that FixDate rejects is cleared; otherwise the value in DTest is written back.
        If DTest <> "" And Not FixDate(DTest) Then DTest = ""
        DtAnaf.Text = DTest
    End Sub

    Private Sub Tools_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button1.Click, Button2.Click, Button3.Click
        Dim Btn As ToolStripItem = eventSender

        ' The button's position among its owner's items decides the action: positions 0 and 1 set
        ' PopSelected to 1 or 2 and print, position 2 closes the form.
        Select Case Btn.Owner.Items.IndexOf(Btn)
            Case 0, 1
                PopSelected = Btn.Owner.Items.IndexOf(Btn) + 1
                Call PrtData()
            Case 2 'Exodos
                Call Exodos()
        End Select
    End Sub

    Private Sub PrtData()
        Dim PrtForm As New Lbprint
        Dim CdOrder(2) As String
        Dim SqlStr, CpEpon As String
        Dim SqlPrm As New List(Of String)
        Dim DateEnter, DateRaw1, DateRaw2, DateRaw3 As Date
        ' Set when the first matching line is written, so the print form is opened and titled only
        ' once and the no-data message appears only when nothing matched.
        Dim TmpBool As Boolean = False

        On Error GoTo ErrD

        CdOrder(0) = Ccode(0).Text : CdOrder(1) = Ccode(1).Text : CdOrder(2) = Ccode(2).Text

        ' Called on the three codes with width 10 before they become query parameters.
        Call FixOria(CdOrder(0), CdOrder(1), CdOrder(2), 10)

        'Creating SQL command for DataBase
        SqlStr = "Select Ergaz.Eepon,Ergaz.Eonoma,Company.Cepon,Ergaz.Eplhres,Ergaz.Efull,Ergaz.Ccode,Ergaz.Ecode,Ergaz.EergStart, " _
            & "(Select Top 1 Dpros+Dapol+Dproyp From ErgDates Where Ccode=Ergaz.Ccode And Ecode=Ergaz.Ecode Order By Dpros Desc) " _
            & "From Ergaz Inner Join Company On Ergaz.Ccode = Company.Ccode Where Ergaz.EypalOrom<=2 And Ergaz.Ccode>=?" _
            & " And Ergaz.Ccode<=?"
        SqlPrm.Add(CdOrder(0)) : SqlPrm.Add(CdOrder(1))

        ' The Like filter is added only when the pattern differs from ten asterisks, and its value
        ' goes third to match the order of the ? marks.
        If CdOrder(2) <> New String("*", 10) Then
            SqlStr = SqlStr & " And Ergaz.Ccode Like ?" : SqlPrm.Add(CdOrder(2))
        End If

        SqlStr = SqlStr & " Order By Ergaz.Ccode,Ergaz.Eepon"

        'Opening Rslt
        RstRslt.Open(NewCmd(SqlStr, SqlPrm.ToArray()), , ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)

        'Checking results
        If RstRslt.RecordCount > 0 Then
            RstRslt.MoveFirst()

            DateEnter = CDate(DtAnaf.Text)
            Do While Not RstRslt.EOF
                CpEpon = RstRslt.Fields(2).Value

                ' Rows whose joined date column is null are skipped whole, including their
                ' EergStart check.
                If Not IsDBNull(RstRslt.Fields(8).Value) Then
                    ' 1900 defaults keep missing dates far before any reference date, so their
                    ' date checks fail.
                    DateRaw1 = CDate("01/01/1900") : DateRaw2 = CDate("01/01/1900") : DateRaw3 = CDate("01/01/1900")
                    ' Characters 1-8 of column 8 are read as yyyyMMdd and rebuilt as dd/MM/yyyy
                    ' text before CDate.
                    DateRaw1 = CDate(Mid(RstRslt.Fields(8).Value, 7, 2) & "/" & Mid(RstRslt.Fields(8).Value, 5, 2) & "/" & Mid(RstRslt.Fields(8).Value, 1, 4))
                    ' EergStart is read as ddMMyyyy, e.g. "05032024" gives 05/03/2024.
                    If Trim(RstRslt.Fields(7).Value) <> "" Then DateRaw3 = CDate(Mid(RstRslt.Fields(7).Value, 1, 2) & "/" & Mid(RstRslt.Fields(7).Value, 3, 2) & "/" & Mid(RstRslt.Fields(7).Value, 5, 4))

                    ' The third 8-character block (chars 17-24) is used when not blank; otherwise
                    ' the second block (chars 9-16) is used, both as yyyyMMdd.
                    If Trim(Mid(RstRslt.Fields(8).Value, 17, 8)) <> "" Then
                        DateRaw2 = CDate(Mid(RstRslt.Fields(8).Value, 23, 2) & "/" & Mid(RstRslt.Fields(8).Value, 21, 2) & "/" & Mid(RstRslt.Fields(8).Value, 17, 4))
                    Else
                        If Trim(Mid(RstRslt.Fields(8).Value, 9, 8)) <> "" Then DateRaw2 = CDate(Mid(RstRslt.Fields(8).Value, 15, 2) & "/" & Mid(RstRslt.Fields(8).Value, 13, 2) & "/" & Mid(RstRslt.Fields(8).Value, 9, 4))
                    End If

                    ' The day difference is compared as OLE dates, so this passes when DateRaw1 is
                    ' 0 to 8 days after the reference date and column 3 or 4 is zero; e.g.
                    ' reference 10/03 and DateRaw1 15/03 give 5 days, and the line shows 23/03.
                    If DateEnter <= DateRaw1 And System.DateTime.FromOADate(DateRaw1.ToOADate - DateEnter.ToOADate) <= System.DateTime.FromOADate(8) And (RstRslt.Fields(3).Value = 0 Or RstRslt.Fields(4).Value = 0) Then
                        If Not TmpBool Then
                            PrtForm.MdiParent = Main : PrtForm.Show()
                            Call PrtForm.InitTitles("LbCompDt  ErgDt     ", "Εταιρεία  Εργ/μενος")
                        End If

                        TmpBool = True
                        ' First argument: company name padded to 41, employee name cut to 35 and
                        ' padded to 36, a 26-character label, a date, then "1    "; second
                        ' argument: codes padded to fixed widths.
                        PrtForm.PutLine(RstRslt.Fields(2).Value & New String(" ", 41 - Len(RstRslt.Fields(2).Value)) & Microsoft.VisualBasic.Left(Trim(RstRslt.Fields(0).Value) & " " & Trim(RstRslt.Fields(1).Value) _
                            , (35)) & New String(" ", 36 - Len(Microsoft.VisualBasic.Left(Trim(RstRslt.Fields(0).Value) & " " & Trim(RstRslt.Fields(1).Value), (35)))) & ("Συμβ.Μερικής-εκ Περιτροπ. " & (Format(System.DateTime.FromOADate(DateRaw1.ToOADate + 8), "dd/MM/yyyy"))) _
                            & "1    ", RstRslt.Fields(5).Value & New String(" ", 47 - Len(RstRslt.Fields(5).Value)) & RstRslt.Fields(5).Value & New String(" ", 10 - Len(RstRslt.Fields(5).Value)) _
                            & RstRslt.Fields(6).Value & New String(" ", 10 - Len(RstRslt.Fields(6).Value)) & New String(" ", 47 - Len(RstRslt.Fields(5).Value & New String(" ", 10 - Len(RstRslt.Fields(5).Value)) & RstRslt.Fields(6).Value & New String(" ", 10 - Len(RstRslt.Fields(6).Value)))))
                    Else
                        ' Reached only when the first check fails: this passes when EergStart is 0
                        ' to 4 days after the reference date.
                        If System.DateTime.FromOADate(DateRaw3.ToOADate - DateEnter.ToOADate) <= System.DateTime.FromOADate(4) And DateEnter <= DateRaw3 Then
                            If Not TmpBool Then
                                PrtForm.MdiParent = Main : PrtForm.Show()
                                Call PrtForm.InitTitles("LbCompDt  ErgDt     ", "Εταιρεία  Εργ/μενος")
                            End If

                            TmpBool = True
                            ' With column 3 or 4 zero, two lines are written, dated EergStart+8
                            ' and EergStart+2; otherwise one line dated EergStart+15.
                            If RstRslt.Fields(3).Value = 0 Or RstRslt.Fields(4).Value = 0 Then
                                PrtForm.PutLine(RstRslt.Fields(2).Value & New String(" ", 41 - Len(RstRslt.Fields(2).Value)) & Microsoft.VisualBasic.Left(Trim(RstRslt.Fields(0).Value) & " " & Trim(RstRslt.Fields(1).Value) _
                                    , (35)) & New String(" ", 36 - Len(Microsoft.VisualBasic.Left(Trim(RstRslt.Fields(0).Value) & " " & Trim(RstRslt.Fields(1).Value), (35)))) & ("Συμβ.Μερικής-εκ Περιτροπ. " & (Format(System.DateTime.FromOADate(DateRaw3.ToOADate + 8), "dd/MM/yyyy"))) _
                                    & "1    ", RstRslt.Fields(5).Value & New String(" ", 47 - Len(RstRslt.Fields(5).Value)) & RstRslt.Fields(5).Value & New String(" ", 10 - Len(RstRslt.Fields(5).Value)) _
                                    & RstRslt.Fields(6).Value & New String(" ", 10 - Len(RstRslt.Fields(6).Value)) & New String(" ", 47 - Len(RstRslt.Fields(5).Value & New String(" ", 10 - Len(RstRslt.Fields(5).Value)) & RstRslt.Fields(6).Value & New String(" ", 10 - Len(RstRslt.Fields(6).Value)))))

                                PrtForm.PutLine(RstRslt.Fields(2).Value & New String(" ", 41 - Len(RstRslt.Fields(2).Value)) & Microsoft.VisualBasic.Left(Trim(RstRslt.Fields(0).Value) & " " & Trim(RstRslt.Fields(1).Value) _
                                    , (35)) & New String(" ", 36 - Len(Microsoft.VisualBasic.Left(Trim(RstRslt.Fields(0).Value) & " " & Trim(RstRslt.Fields(1).Value), (35)))) & ("Πίνακα Προσωπικού         " & (Format(System.DateTime.FromOADate(DateRaw3.ToOADate + 2), "dd/MM/yyyy"))) _
                                    & "1    ", RstRslt.Fields(5).Value & New String(" ", 47 - Len(RstRslt.Fields(5).Value)) & RstRslt.Fields(5).Value & New String(" ", 10 - Len(RstRslt.Fields(5).Value)) _
                                    & RstRslt.Fields(6).Value & New String(" ", 10 - Len(RstRslt.Fields(6).Value)) & New String(" ", 47 - Len(RstRslt.Fields(5).Value & New String(" ", 10 - Len(RstRslt.Fields(5).Value)) & RstRslt.Fields(6).Value & New String(" ", 10 - Len(RstRslt.Fields(6).Value)))))
                            Else
                                PrtForm.PutLine(RstRslt.Fields(2).Value & New String(" ", 41 - Len(RstRslt.Fields(2).Value)) & Microsoft.VisualBasic.Left(Trim(RstRslt.Fields(0).Value) & " " & Trim(RstRslt.Fields(1).Value) _
                                    , (35)) & New String(" ", 36 - Len(Microsoft.VisualBasic.Left(Trim(RstRslt.Fields(0).Value) & " " & Trim(RstRslt.Fields(1).Value), (35)))) & ("Πίνακα Προσωπικού         " & (Format(System.DateTime.FromOADate(DateRaw3.ToOADate + 15), "dd/MM/yyyy"))) _
                                    & "1    ", RstRslt.Fields(5).Value & New String(" ", 47 - Len(RstRslt.Fields(5).Value)) & RstRslt.Fields(5).Value & New String(" ", 10 - Len(RstRslt.Fields(5).Value)) _
                                    & RstRslt.Fields(6).Value & New String(" ", 10 - Len(RstRslt.Fields(6).Value)) & New String(" ", 47 - Len(RstRslt.Fields(5).Value & New String(" ", 10 - Len(RstRslt.Fields(5).Value)) & RstRslt.Fields(6).Value & New String(" ", 10 - Len(RstRslt.Fields(6).Value)))))
                            End If

                        End If
                    End If
                    ' Checked independently of the checks above, so one employee can give lines
                    ' from both; this passes when DateRaw2 is 0 to 4 days ahead, and the line is
                    ' dated DateRaw2+4.
                    If DateEnter <= DateRaw2 And System.DateTime.FromOADate(DateRaw2.ToOADate - DateEnter.ToOADate) <= System.DateTime.FromOADate(4) Then
                        If Not TmpBool Then
                            PrtForm.MdiParent = Main : PrtForm.Show()
                            Call PrtForm.InitTitles("LbCompDt  ErgDt     ", "Εταιρεία  Εργ/μενος")
                        End If
                        TmpBool = True

                        PrtForm.PutLine(RstRslt.Fields(2).Value & New String(" ", 41 - Len(RstRslt.Fields(2).Value)) & Microsoft.VisualBasic.Left(Trim(RstRslt.Fields(0).Value) & " " & Trim(RstRslt.Fields(1).Value) _
                            , (35)) & New String(" ", 36 - Len(Microsoft.VisualBasic.Left(Trim(RstRslt.Fields(0).Value) & " " & Trim(RstRslt.Fields(1).Value), (35)))) & ("Καταγγ.Συμβ.-Οικ.Αποχωρ.  " & (Format(System.DateTime.FromOADate(DateRaw2.ToOADate + 4), "dd/MM/yyyy"))) _
                            & "1    ", RstRslt.Fields(5).Value & New String(" ", 47 - Len(RstRslt.Fields(5).Value)) & RstRslt.Fields(5).Value & New String(" ", 10 - Len(RstRslt.Fields(5).Value)) _
                            & RstRslt.Fields(6).Value & New String(" ", 10 - Len(RstRslt.Fields(6).Value)) & New String(" ", 47 - Len(RstRslt.Fields(5).Value & New String(" ", 10 - Len(RstRslt.Fields(5).Value)) & RstRslt.Fields(6).Value & New String(" ", 10 - Len(RstRslt.Fields(6).Value)))))
                    End If
                End If
                RstRslt.MoveNext()
            Loop
        End If
        ' Closing here frees the shared recordset for the next lookup or print.
        RstRslt.Close()

        If TmpBool Then
            Call PrtForm.FixTitles("Ημερομηνιακές Προθεσμίες ΥΕΚΑ", 0, False)
            Call PrtForm.FixTitles("Εταιρεία                                |Εργαζόμενος                        |Ενέργεια                 |Ημερομηνία|", 1, True)
            ' The report is set up and paged only when at least one line was written; otherwise
            ' ErrMess shows message 18.
            Call PrtForm.Initprint(114, 2, 0, 0, False, False, False, "", "Δείγμα ΑΕ", "")
            Call PrtForm.PictPages()
        Else
            Call ErrMess(18, "", "", 0)
        End If

        GoTo fin
ErrD:
        ' The company name of the row being read when the error happened is added to the message.
        MsgBox(Err.Description & CpEpon, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
        ' Closes the recordset only if it is still open, so the next lookup or print can open it
        ' again.
        If (RstRslt.State And ADODB.ObjectStateEnum.adStateOpen) <> 0 Then RstRslt.Close()
fin:
        On Error GoTo 0
    End Sub
End Class
