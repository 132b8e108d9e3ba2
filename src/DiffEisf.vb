' Builds a report of employees whose contribution total from Kins differs from the total in
' KinsApd, filtered by a company code range, an optional Like pattern on the code, a year, a month
' range and an optional Apod type. Each field tidies itself on Leave: company codes are looked up
' to show their Cepon, and a bad year or month falls back to Sdate. F3 opens the company search
' form, and KeyPr carries that key to the Activated handler, which copies the chosen Gcode(0) back
' when this form regains focus. F10 or the toolbar runs PrtData, which compares the two totals per
' employee and sends the rows that differ to Lbprint.
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Public Class DiffEisf
    Dim Sql As String
    ''' <summary>
    ''' Last key handled by the KeyDown handler, or 0. The Activated handler reads it to tell a
    ''' return from the company search (F3) from any other activation.
    ''' </summary>
    Dim KeyPr As Short
    Dim FldCnt As Short
    ''' <summary>
    ''' Cleared while the Apod list is dropped down and set again on its Leave or on Enter. While it
    ''' is False, Up and Down are swallowed without moving focus.
    ''' </summary>
    Dim KeysEnabled As Boolean

    ''' <summary>
    ''' Company range from, range to, and code pattern, copied from Ccode(0..2) by PrtData before
    ''' FixOria adjusts them.
    ''' </summary>
    Dim C(2) As String
    Dim I As Short
    Dim Lin, Wstr As String

    Private Sub Ccode_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ccode.Enter
        Dim Index As Short = Ccode.GetIndex(eventSender)
        If Index = 2 Then
            Ccode(2).SelectionStart = 0
            Ccode(2).SelectionLength = Ccode(2).MaxLength
        End If
    End Sub
    Private Sub Etos_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Etos.Enter

        Etos.SelectionStart = 0
        Etos.SelectionLength = Etos.MaxLength
    End Sub
    ''' <summary>
    ''' FixNumTxt cleans the typed year. Anything under four characters, blank included, is replaced
    ''' by the year of Sdate.
    ''' </summary>
    Private Sub Etos_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Etos.Leave
        FixNumTxt(Etos, 0, False)
        If Len(Trim(Etos.Text)) < 4 Then
            Etos.Text = Year(Sdate)
        End If
    End Sub
    Private Sub Mon_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Mon.Enter
        Dim Index As Short = Mon.GetIndex(eventSender)
        Mon(Index).SelectionStart = 0
        Mon(Index).SelectionLength = Mon(Index).MaxLength
    End Sub
    ''' <summary>
    ''' Month 0, blank or above 12 is reset to the month of Sdate. For example, "13" becomes the
    ''' current month, not 12.
    ''' </summary>
    Private Sub Mon_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Mon.Leave
        Dim Index As Short = Mon.GetIndex(eventSender)
        FixNumTxt(Mon(Index), 0, False)
        If Val(Mon(Index).Text) = 0 Or Val(Mon(Index).Text) > 12 Then
            Mon(Index).Text = Month(Sdate)
        End If
    End Sub
    Private Sub Apod_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Apod.Leave
        KeysEnabled = True
    End Sub
    Private Sub Apod_DropDown(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Apod.DropDown
        KeysEnabled = False
    End Sub
    ''' <summary>
    ''' Fields 0 and 1 are range bounds checked against Company. Field 2 is a Like pattern and is
    ''' only padded.
    ''' </summary>
    Private Sub Ccode_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ccode.Leave
        Dim Index As Short = Ccode.GetIndex(eventSender)
        Dim Rs As New ADODB.Recordset
        Select Case Index
            Case 0, 1
                ' A blank bound is allowed and clears its name label without touching the
                ' database.
                If Trim(Ccode(Index).Text) = "" Then
                    Cepon(Index).Text = ""
                    Exit Sub
                End If
                ' Single quotes are doubled so a code such as O'K still forms a valid string
                ' literal.
                Rs.Open("Select Cepon From Company Where Ccode='" & Replace(Trim(Ccode(Index).Text), "'", "''") & "'", MisCon, _
                         ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
                If Rs.RecordCount > 0 Then
                    Cepon(Index).Text = Rs.Fields(0).Value
                Else
                    Ccode(Index).Text = ""
                    Cepon(Index).Text = ""
                End If
                Rs.Close()
            Case 2
                ' Pads the pattern with asterisks to ten characters. For example, "12" becomes
                ' "12********".
                Ccode(2).Text = Trim(Ccode(2).Text)
                Ccode(2).Text = Ccode(2).Text & New String("*", 10 - Len(Ccode(2).Text))
        End Select
        Rs = Nothing
    End Sub
    ''' <summary>
    ''' CompSel is a shared flag. Load sets it False and closing sets it True.
    ''' </summary>
    Private Sub DiffEisf_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        CompSel = True
    End Sub
    Private Sub Exodos()
        Me.Close()
    End Sub
    Private Sub Find_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Find.Click
        Dim Idx As Short
        ' The fifth character of the button name gives the field index. For example, "Find1"
        ' focuses Ccode(1) before F3 is simulated, so the search result comes back to that field.
        Idx = CShort(Mid(eventSender.name, 5, 1))
        Ccode(Idx).Focus()
        DiffEisf_KeyDown(Me, New System.Windows.Forms.KeyEventArgs(System.Windows.Forms.Keys.F3))
    End Sub
    Private Sub DiffEisf_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
        If Me.WindowState = FormWindowState.Minimized Then Exit Sub
        ' When the search window closes and this form is activated
        ' again, the chosen code in Gcode(0) goes into the company field that had focus, is
        ' checked, and focus moves on.
        If KeyPr = System.Windows.Forms.Keys.F3 Then
            ' Focus is still on the company field that had it when F3 was pressed. Filling it and
            ' calling Ccode_Leave validates the returned code and shows its name.
            If Microsoft.VisualBasic.Left(Me.ActiveControl.Name, 5) = "Ccode" Then
                If Trim(Gcode(0)) <> "" Then
                    Ccode(Ccode.GetIndex(Me.ActiveControl)).Text = Trim(Gcode(0))
                    Ccode_Leave(Ccode(Ccode.GetIndex(Me.ActiveControl)), New System.EventArgs())
                End If
                ' After the first bound, focus moves to the second. After the second, it moves to
                ' the pattern field.
                If Ccode.GetIndex(Me.ActiveControl) = 0 Then
                    Ccode(1).Focus()
                Else
                    Ccode(2).Focus()
                End If
            End If
        End If
        ' KeyPr is 0 after load, after Enter, Up or Down moved focus, and after printing. In those
        ' cases activation puts focus back on the first company field.
        If KeyPr = 0 Then Ccode(0).Focus()
    End Sub
    ''' <summary>
    ''' Any click on a control other than a Find-named control or a Button re-activates the form,
    ''' which runs the Activated focus logic.
    ''' </summary>
    Private Sub ForAll_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If Microsoft.VisualBasic.Left(sender.Name, 4) = "Find" Then
        ElseIf TypeOf sender Is Button Then
        Else
            Activate()
        End If
    End Sub
    Private Sub Frm_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Click
        Activate()
    End Sub
    Private Sub DiffEisf_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' Walks every control in tab order with GetNextControl so each one gets the ForAll_Click
        ' handler.
        Dim UserControls As New List(Of Control)()
        Dim nextControl As Control = Me.GetNextControl(CType(Me, Control), True)
        UserControls.Add(nextControl)
        Do While Not nextControl Is Nothing
            nextControl = Me.GetNextControl(nextControl, True)
            If Not nextControl Is Nothing Then
                UserControls.Add(nextControl)
            End If
        Loop
        For Each control As Control In UserControls
            AddHandler control.Click, New System.EventHandler(AddressOf ForAll_Click)
        Next control

        Me.Top = VB6.TwipsToPixelsY(150)
        Me.Left = VB6.TwipsToPixelsX(160)

        KeyPr = 0
        CompSel = False
        KeysEnabled = True
        Call FixColors(Me)
        Call CountCtrls(Me, FldCnt)
        LoadPrtImages(Me, 0, ImgLst, Tools)
        ' With toolbar item 1 hidden, F10 skips the popup and prints at once.
        Tools.Items(1).Visible = False
        ' Index 9 is the one value PrtData treats as "no Apod filter".
        Apod.SelectedIndex = 9
        Etos.Text = Year(Sdate)
        Mon(0).Text = Month(Sdate)
        Mon(1).Text = Month(Sdate)
        ' The pattern starts as all asterisks. When C(2) is exactly ten asterisks, PrtData adds no
        ' Like clause.
        Ccode(2).Text = New String("*", Ccode(2).MaxLength)
        ' A preset company from Scomp fills both bounds, so the report defaults to that single
        ' company.
        If Scomp <> "" Then
            Ccode(0).Text = Scomp
            Call Ccode_Leave(Ccode(0), New System.EventArgs())
            Ccode(1).Text = Scomp
            Call Ccode_Leave(Ccode(1), New System.EventArgs())
        End If
    End Sub
    Private Sub DiffEisf_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        ' Dividing KeyData by &H10000 leaves the modifier bits. Keys pressed with Shift, Ctrl or
        ' Alt skip every case below.
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        If Shift = 0 Then
            Select Case KeyCode
                Case System.Windows.Forms.Keys.Return ' Enter
                    eventArgs.Handled = True
                    ' Enter always moves forward through the FldCnt fields by tab index, whatever
                    ' KeysEnabled says.
                    Lbmodule.KeyDown(Me, FldCnt, Me.ActiveControl.TabIndex, True)
                    KeyCode = 0
                    KeysEnabled = True
                Case System.Windows.Forms.Keys.Up ' Up
                    ' Combo boxes keep Up and Down for changing their selection.
                    If Not TypeOf Me.ActiveControl Is ComboBox Then
                        eventArgs.Handled = True
                        If KeysEnabled Then
                            Lbmodule.KeyUp(Me, FldCnt, Me.ActiveControl.TabIndex, True)
                            KeyCode = 0
                        End If
                    End If
                Case System.Windows.Forms.Keys.Down ' Down
                    If Not TypeOf Me.ActiveControl Is ComboBox Then
                        eventArgs.Handled = True
                        If KeysEnabled Then
                            Lbmodule.KeyDown(Me, FldCnt, Me.ActiveControl.TabIndex, True)
                            KeyCode = 0
                        End If
                    End If
                Case System.Windows.Forms.Keys.Escape ' Escape
                    eventArgs.Handled = True
                    Call Exodos()
                Case System.Windows.Forms.Keys.F3
                    eventArgs.Handled = True
                    If Microsoft.VisualBasic.Left(Me.ActiveControl.Name, 5) = "Ccode" Then
                        ' The search form opens only from the two range bounds, not from the
                        ' pattern field.
                        If Ccode.GetIndex(Me.ActiveControl) <= 1 Then
                            LbCompSrch.MdiParent = Main
                            LbCompSrch.Show()
                        End If
                    End If
                Case System.Windows.Forms.Keys.F10
                    eventArgs.Handled = True
                    If Tools.Items(0).Visible And Tools.Items(1).Visible Then
                        PopStr = "Εκτύπωση|Αρχείο|Εξοδος|"
                        LbPopUp.ShowDialog()
                        ' PopSelected 0 and 3 mean no choice and the third item. In both cases
                        ' nothing is printed.
                        If PopSelected = 0 Or PopSelected = 3 Then Exit Sub
                    End If
                    Call PrtData()
                    KeyCode = 0
            End Select
        End If
        ' Enter, Up, Down and F10 zero KeyCode first, so KeyPr stores 0 for them. F3 and any other
        ' key are stored as pressed.
        KeyPr = KeyCode
    End Sub

    Private Sub Tools_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button1.Click, Button2.Click, Button3.Click
        Dim Item As ToolStripItem = CType(eventSender, ToolStripItem)
        ' Buttons 0 and 1 set PopSelected to 1 and 2, the same values the F10 popup gives for its
        ' first two items.
        Select Case Item.Owner.Items.IndexOf(Item)
            Case 0, 1
                PopSelected = Item.Owner.Items.IndexOf(Item) + 1
                Call PrtData()
            Case 2
                Exodos()
        End Select
    End Sub
    Private Sub PrtData()
        Dim Prt As New Lbprint
        Dim Rsa As New ADODB.Recordset
        Dim Rsb As New ADODB.Recordset
        ' Rs(0) walks the employees. Rs(1) is reused for the Kins query and then the KinsApd sum,
        ' so it is closed after each.
        Dim Rs(1) As ADODB.Recordset
        Dim Kin As Kinrec
        Dim Ai(1) As Integer

        Rs(0) = Rsa
        Rs(1) = Rsb
        KeyPr = 0
        Kin.Initialize()
        C(0) = Ccode(0).Text : C(1) = Ccode(1).Text : C(2) = Ccode(2).Text
        Call FixOria(C(0), C(1), C(2), 10)

        Sql = "Select Ergaz.Ccode,Ergaz.Ecode,Company.Cepon,Ergaz.Eepon,Ergaz.Eonoma From Ergaz " & _
            "Inner Join Company On Ergaz.Ccode=Company.Ccode "
        ' And binds tighter than Or here. A WHERE clause is added when either bound is non-empty,
        ' or when the pattern is non-empty and not ten asterisks.
        If C(0) <> "" Or C(1) <> "" Or C(2) <> "" And C(2) <> New String("*", 10) Then
            Sql = Sql & " Where Ergaz.Ccode>='" & Replace(Trim(C(0)), "'", "''") & "' And Ergaz.Ccode<='" & Replace(Trim(C(1)), "'", "''") & "'"
            If C(2) <> "" And C(2) <> New String("*", 10) Then
                Sql = Sql & " And Ergaz.Ccode Like '" & Replace(Trim(C(2)), "'", "''") & "'"
            End If
        End If
        Rs(0).Open(Sql, MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
        If Rs(0).RecordCount > 0 Then
            Prt.MdiParent = Main
            Prt.Show()
            Prt.InitTitles("LbCompDt  ErgDt", "Εταιρεία  Εργ/μενος")
            Do
                ' Ai(0) is the Kins total and Ai(1) the KinsApd total for this employee, both in
                ' hundredths. Both are reset for every employee.
                Ai(0) = 0
                Ai(1) = 0
                Sql = "Select Ketos,Kmonth,Kapod From Kins Where Ccode='" & Rs(0).Fields(0).Value & _
                    "' And Ecode='" & Rs(0).Fields(1).Value & "' And Ketos=" & Val(Etos.Text) & _
                    " And Kmonth>=" & Val(Mon(0).Text) & " And Kmonth<=" & Val(Mon(1).Text)
                ' Both queries apply the Apod type filter in the same way, so the two totals cover
                ' the same records.
                If Apod.SelectedIndex <> 9 Then
                    Sql = Sql & " And Kapod=" & Apod.SelectedIndex
                End If
                Rs(1).Open(Sql, MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
                If Rs(1).RecordCount > 0 Then
                    Do
                        Kin.Ccode = Rs(0).Fields(0).Value
                        Kin.Ecode = Rs(0).Fields(1).Value
                        Kin.Ketos = Rs(1).Fields(0).Value
                        Kin.Kmonth = Rs(1).Fields(1).Value
                        Kin.Kapod = Rs(1).Fields(2).Value
                        ' LoadKinKin fills the twelve slot arrays of Kin from its keys, which are
                        ' set just above.
                        Call LoadKinKin(Kin, False, False, True, False, False, False, False, False)
                        For I = 0 To 11
                            ' Only slots whose Ktameio is "0001" count: employee and employer
                            ' amounts minus the two KposAxia amounts. Keee and both Kmee values
                            ' are then subtracted once per Kins record.
                            If Kin.Ktameio(I) = "0001" Then
                                Ai(0) = Ai(0) + Kin.KergazAx(I, 0) + Kin.KergazAx(I, 1) + Kin.KergodAx(I, 0) + _
                                       Kin.KergodAx(I, 1) - Kin.KposAxia(I, 0) - Kin.KposAxia(I, 1)
                            End If
                        Next I
                        Ai(0) = Ai(0) - Kin.Keee - Kin.Kmee(0) - Kin.Kmee(1)
                        Rs(1).MoveNext()
                    Loop Until Rs(1).EOF

                End If
                Rs(1).Close()
                Sql = "Select Sum(AergazAx+AergodAx-Aeee-Amee) From KinsApd " & _
                "Where Ccode='" & Rs(0).Fields(0).Value & "' And Ecode='" & Rs(0).Fields(1).Value & _
                "' And Aetos=" & Val(Etos.Text) & " And Amonth>=" & Val(Mon(0).Text) & " And Amonth<=" & _
                 Val(Mon(1).Text)
                If Apod.SelectedIndex <> 9 Then
                    Sql = Sql & " And AapodType=" & Apod.SelectedIndex
                End If
                Rs(1).Open(Sql, MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
                If Rs(1).RecordCount > 0 Then
                    ' SUM returns NULL when KinsApd has no matching rows, so Ai(1) stays 0 and the
                    ' whole Kins total shows as the difference.
                    If Not IsDBNull(Rs(1).Fields(0).Value) Then
                        Ai(1) = Rs(1).Fields(0).Value
                    End If
                End If
                Rs(1).Close()

                If Ai(0) <> Ai(1) Then
                    ' Pads Cepon, Eepon and Eonoma to widths 41, 31 and 16, and then the amount to
                    ' 10. These widths match the "|" columns of the second title line.
                    Lin = Rs(0).Fields(2).Value & New String(" ", 41 - Len(Rs(0).Fields(2).Value)) & _
                        Rs(0).Fields(3).Value & New String(" ", 31 - Len(Rs(0).Fields(3).Value)) & _
                       Rs(0).Fields(4).Value & New String(" ", 16 - Len(Rs(0).Fields(4).Value))

                    ' The difference is shown in units. For example, Ai(0)=12345 and Ai(1)=12000
                    ' print as 3.45, right-aligned in ten characters.
                    Wstr = Format((Ai(0) - Ai(1)) / 100, "###,##0.00")
                    ' A value too wide for the ten-character column, such as "1,234,567.89" (12
                    ' characters), is shown as ten asterisks.
                    If Len(Wstr) > 10 Then Wstr = New String("*", 10)
                    Lin = Lin & New String(" ", 10 - Len(Wstr)) & Wstr
                    ' The second argument holds Ccode padded to 47, then Ccode and Ecode each
                    ' padded to 10, and is passed alongside the visible line.
                    Prt.PutLine(Lin & "1    ", Rs(0).Fields(0).Value & New String(" ", 47 - Len(Rs(0).Fields(0).Value)) & _
                            Rs(0).Fields(0).Value & New String(" ", 10 - Len(Rs(0).Fields(0).Value)) & Rs(0).Fields(1).Value & New String(" ", 10 - Len(Rs(0).Fields(1).Value)))
                End If

                Rs(0).MoveNext()

            Loop Until Rs(0).EOF

            ' Titles are set after all lines are added, and they repeat the chosen year and month
            ' range.
            Prt.FixTitles("Διαφορές Εισφορών Ι.Κ.Α.-Α.Π.Δ.(Ετος " & Etos.Text & " Μήνες " & Mon(0).Text & "-" & Mon(1).Text & ")", 0, False)
            Prt.FixTitles("Εταιρεία                                |Επώνυμο                       |Ονομα          |   Διαφορά|", 1, True)

            Prt.Initprint(99, 2, 0, 0, True, True, False, "", "Sample Company Ltd", "")
            Prt.PictPages()
        Else
            ' Runs when no employee matches the company filter, and no print window is opened.
            ErrMess(18, "", "", 0)
        End If
        ' Rs(0) was opened in both branches, so it is closed here for either outcome.
        Rs(0).Close()
        Rs(0) = Nothing
        Rs(1) = Nothing
    End Sub
End Class
