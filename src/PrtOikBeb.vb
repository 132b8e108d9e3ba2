' Lets the user pick a year, a month range and from/to ranges plus wildcard masks for company,
' project and employee codes, then builds one SQL query and prints a certificate per group of rows
' through an Lbprint form. Each code box pair at indexes 0 and 1 is a range that is checked
' against the database on leave, and index 2 is a mask padded with asterisks. FixAll keeps the
' project and employee inputs enabled only while a single company is chosen. F3 or the Find
' buttons open a search form, and Activated reads its pick back through Keypr and Gcode. PrtData
' walks the sorted rows, while PrtFrstPg, FixLins, PrtLins and PrtLastPg share the Lins buffer and
' the recordset position to lay out the header, up to three period columns and the footer of each
' page.
Option Strict Off
Option Explicit On

Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Public Class PrtOikBeb
    ''' <summary>
    ''' Last key code seen by KeyDown. F3 marks a pending search pick for Activated, handled
    ''' navigation and print keys store 0, and -1 means the pick has been taken.
    ''' </summary>
    Dim Keypr As Short
    ''' <summary>
    ''' Field count filled by CountCtrls at load and passed to Lbmodule for Enter and arrow
    ''' navigation.
    ''' </summary>
    Dim FldCnt As Short
    ''' <summary>
    ''' Gates Up/Down navigation in KeyDown; Load and the Enter key set it True.
    ''' </summary>
    Dim KeysEnable As Boolean
    Dim C(2) As String
    Dim P(2) As String

    ''' <summary>
    ''' Entering the mask box (index 2) selects its whole text, so typing replaces the asterisk
    ''' mask; the range boxes are left as they are.
    ''' </summary>
    Private Sub Ecode_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ecode.Enter
        Dim Index As Short = Ecode.GetIndex(eventSender)

        If Index = 2 Then
            Ecode(2).SelectionStart = 0
            Ecode(2).SelectionLength = Ecode(2).MaxLength
        End If
    End Sub

    ''' <summary>
    ''' Same select-all behaviour for the company mask box.
    ''' </summary>
    Private Sub Ccode_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ccode.Enter
        Dim Index As Short = Ccode.GetIndex(eventSender)

        If Index = 2 Then
            Ccode(2).SelectionStart = 0
            Ccode(2).SelectionLength = Ccode(2).MaxLength
        End If
    End Sub

    ''' <summary>
    ''' Load clears the shared CompSel flag and closing sets it back to True.
    ''' </summary>
    Private Sub PrtOikBeb_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        CompSel = True
    End Sub

    Private Sub Pcode_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Pcode.Enter
        Dim Index As Short = Pcode.GetIndex(eventSender)

        If Index = 2 Then
            Pcode(2).SelectionStart = 0
            Pcode(2).SelectionLength = Pcode(2).MaxLength
        End If
    End Sub

    ''' <summary>
    ''' Checks a company range box against Company and fills its name box, or pads the mask box. An
    ''' unknown code clears both the code and the name, so after leaving, a range box holds either
    ''' an existing code or nothing. FixAll runs afterwards in every branch, including empty input,
    ''' so the project and employee controls follow the new company pair.
    ''' </summary>
    Private Sub Ccode_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ccode.Leave
        Dim Index As Short = Ccode.GetIndex(eventSender)
        Dim Rs As ADODB.Recordset = New ADODB.Recordset

        Select Case Index
            Case 0, 1
                ' Empty input clears the name, runs FixAll and returns.
                If Trim(Ccode(Index).Text) = "" Then
                    Cepon(Index).Text = ""
                    Exit Select
                End If
                ' Quotes are doubled before the code is spliced into the SQL text. The keyset
                ' cursor gives a usable RecordCount for the found test.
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
                ' Pads the mask to 10 characters with asterisks, e.g. "AB" becomes "AB********";
                ' PrtData treats ten asterisks as no mask.
                Ccode(2).Text = Ccode(2).Text & New String("*", 10 - Len(Ccode(2).Text))
        End Select
        FixAll()
        Rs = Nothing
    End Sub


    ''' <summary>
    ''' Checks a project range box against Project for the company in the same-index Ccode box.
    ''' FixAll enables these boxes only when both company boxes match, so either index looks up the
    ''' same company.
    ''' </summary>
    Private Sub Pcode_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Pcode.Leave
        Dim Index As Short = Pcode.GetIndex(eventSender)
        Dim Rs As ADODB.Recordset = New ADODB.Recordset

        Select Case Index
            Case 0, 1
                If Trim(Pcode(Index).Text) = "" Then
                    Pper(Index).Text = ""
                    ' Empty input leaves here before FixAll runs, unlike the company handler,
                    ' which only exits the Select.
                    Exit Sub
                End If
                ' Lookup keyed by company and project code; a miss clears both the code and the
                ' name box.
                Rs.Open("Select Pper From Project Where Ccode='" & Replace(Trim(Ccode(Index).Text), "'", "''") & "' And Pcode='" & Replace(Trim(Pcode(Index).Text), "'", "''") & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
                If Rs.RecordCount > 0 Then
                    Pper(Index).Text = Rs.Fields(0).Value
                Else
                    Pcode(Index).Text = ""
                    Pper(Index).Text = ""
                End If
                Rs.Close()
            Case 2
                Pcode(2).Text = Trim(Pcode(2).Text)
                ' Same ten-character asterisk padding as the company mask.
                Pcode(2).Text = Pcode(2).Text & New String("*", 10 - Len(Pcode(2).Text))
        End Select
        FixAll()
        Rs = Nothing
    End Sub

    ''' <summary>
    ''' Checks an employee range box against Ergaz for the same-index company and shows Eepon and
    ''' Eonoma, each trimmed, joined by a space; a miss clears both boxes.
    ''' </summary>
    Private Sub Ecode_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ecode.Leave
        Dim Index As Short = Ecode.GetIndex(eventSender)
        Dim Rs As ADODB.Recordset = New ADODB.Recordset

        Select Case Index
            Case 0, 1
                If Trim(Ecode(Index).Text) = "" Then
                    Eepon(Index).Text = ""
                    Exit Sub
                End If
                Rs.Open("Select Eepon,Eonoma From Ergaz Where Ccode='" & Replace(Trim(Ccode(Index).Text), "'", "''") & "' And Ecode='" & Replace(Trim(Ecode(Index).Text), "'", "''") & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
                If Rs.RecordCount > 0 Then
                    Eepon(Index).Text = Trim(Rs.Fields(0).Value) & " " & Trim(Rs.Fields(1).Value)
                Else
                    Ecode(Index).Text = ""
                    Eepon(Index).Text = ""
                End If
                Rs.Close()
            Case 2
                Ecode(2).Text = Trim(Ecode(2).Text)
                Ecode(2).Text = Ecode(2).Text & New String("*", 10 - Len(Ecode(2).Text))
        End Select
        FixAll()
        Rs = Nothing
    End Sub
    ''' <summary>
    ''' Single exit path used by Escape and the third toolbar button.
    ''' </summary>
    Private Sub Exodos()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Maps a Find button to its code box by the fifth character of its name, e.g. Find3 gives 3,
    ''' which is Pcode(1): 0-1 company, 2-3 project, 4-5 employee. After moving focus it raises the
    ''' F3 branch of KeyDown, so the button and the key open the same search form. Only one digit is
    ''' read, so only names Find0 to Find5 map correctly.
    ''' </summary>
    Private Sub Find_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Find.Click
        Dim Index As Short = CShort(Mid(eventSender.name, 5, 1))

        If Index <= 1 Then
            Ccode(Index).Focus()
            PrtOikBeb_KeyDown(Me, New System.Windows.Forms.KeyEventArgs(Keys.F3))
        End If
        If Index = 2 Or Index = 3 Then
            Pcode(Index - 2).Focus()
            PrtOikBeb_KeyDown(Me, New System.Windows.Forms.KeyEventArgs(Keys.F3))
        End If
        If Index = 4 Or Index = 5 Then
            Ecode(Index - 4).Focus()
            PrtOikBeb_KeyDown(Me, New System.Windows.Forms.KeyEventArgs(Keys.F3))
        End If
    End Sub

    ''' <summary>
    ''' Runs when the form regains focus, for example after a search form closes. When the last key
    ''' was F3, the active box decides which Gcode entry holds the pick. The value is written in and
    ''' checked through the matching Leave handler, and focus moves on: index 0 goes to 1, and index
    ''' 1 goes to the mask box.
    ''' </summary>
    Private Sub PrtOikBeb_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
        Dim Index As Short

        ' A minimized form is left untouched.
        If Me.WindowState = FormWindowState.Minimized Then Exit Sub
        If Keypr = System.Windows.Forms.Keys.F3 Then
            Select Case Microsoft.VisualBasic.Left(Me.ActiveControl.Name, 5)
                Case "Ccode"
                    Index = Ccode.GetIndex(Me.ActiveControl)
                    ' A blank Gcode(0) means nothing was picked; focus still moves on.
                    If Trim(Gcode(0)) <> "" Then
                        Ccode(Index).Text = Trim(Gcode(0))
                        Ccode_Leave(Ccode(Index), New System.EventArgs())
                    End If
                    If Index = 0 Then
                        Ccode(1).Focus()
                    Else
                        Ccode(2).Focus()
                    End If
                Case "Pcode"
                    Index = Pcode.GetIndex(Me.ActiveControl)
                    ' Gcode(18) is read as fixed width: characters 1-10 hold a company code and
                    ' 11-20 the project code. The pick is used only when its company matches
                    ' Ccode(0); otherwise the box and focus stay as they are.
                    If Trim(Microsoft.VisualBasic.Left(Gcode(18), 10)) = Trim(Ccode(0).Text) Then
                        Pcode(Index).Text = Trim(Mid(Gcode(18), 11, 10))
                        Pcode_Leave(Pcode(Index), New System.EventArgs())
                        If Index = 0 Then
                            Pcode(1).Focus()
                        Else
                            Pcode(2).Focus()
                        End If
                    End If
                Case "Ecode"
                    Index = Ecode.GetIndex(Me.ActiveControl)
                    ' Gcode(11) uses the same 10+10 layout for the employee pick. The code is
                    ' taken untrimmed, and Ecode_Leave trims it before the lookup.
                    If Trim(Microsoft.VisualBasic.Left(Gcode(11), 10)) = Trim(Ccode(0).Text) Then
                        Ecode(Index).Text = Mid(Gcode(11), 11, 10)
                        Ecode_Leave(Ecode(Index), New System.EventArgs())
                        If Index = 0 Then
                            Ecode(1).Focus()
                        Else
                            Ecode(2).Focus()
                        End If
                    End If
            End Select
            Keypr = -1 ' The pick is taken once, not again at a later activation.
        End If
        ' After Load or a print run Keypr is 0, so activation puts the caret back in the first
        ' company box.
        If Keypr = 0 Then Ccode(0).Focus()
    End Sub

    ''' <summary>
    ''' Attached to every control at load. A click on a control whose name does not start with Find
    ''' and that is not a Button activates the form.
    ''' </summary>
    Private Sub ForAll_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If Microsoft.VisualBasic.Left(sender.Name, 4) <> "Find" And Not TypeOf (sender) Is Button Then Me.Activate()

    End Sub

    Private Sub Frm_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Click
        Me.Activate()
    End Sub

    ''' <summary>
    ''' Wires ForAll_Click to every control, positions the window, resets the key state, loads
    ''' toolbar images and colours, and fills defaults. Masks start as all asterisks at their
    ''' MaxLength, and the year and both months come from Sdate. A preset Scomp is put into both
    ''' company boxes and checked, so the range starts as that single company.
    ''' </summary>
    Private Sub PrtOikBeb_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim Ctls As List(Of Control) = New List(Of Control)()
        Dim Itm As Control

        ' Walks the tab order from the form until GetNextControl returns Nothing, collecting each
        ' control it reaches.
        Itm = Me.GetNextControl(Me, True)
        Ctls.Add(Itm)
        Do While Not Itm Is Nothing
            Itm = Me.GetNextControl(Itm, True)
            If Not Itm Is Nothing Then Ctls.Add(Itm)
        Loop
        For Each ctl As Control In Ctls
            AddHandler ctl.Click, AddressOf Me.ForAll_Click
        Next

        ' Position is given in twips and converted to pixels.
        Me.Top = VB6.TwipsToPixelsY(150)
        Me.Left = VB6.TwipsToPixelsX(160)
        Keypr = 0
        CompSel = False
        KeysEnable = True
        LoadPrtImages(Me, 0, ImgLst, Tools)
        FixColors(Me)
        CountCtrls(Me, FldCnt)
        Ccode(2).Text = New String("*", Ccode(2).MaxLength)
        Pcode(2).Text = New String("*", Pcode(2).MaxLength)
        Ecode(2).Text = New String("*", Ecode(2).MaxLength)
        Etos.Text = Year(Sdate)
        Mon(0).Text = Month(Sdate)
        Mon(1).Text = Month(Sdate)
        If Scomp <> "" Then
            Ccode(0).Text = Scomp
            Ccode_Leave(Ccode(0), New System.EventArgs())
            Ccode(1).Text = Scomp
            Ccode_Leave(Ccode(1), New System.EventArgs())
        End If
        ' FixAll runs last, so the project and employee controls reflect the initial company pair.
        FixAll()
    End Sub
    ''' <summary>
    ''' Form-level keyboard handler; only keys pressed without a modifier are acted on. Each handled
    ''' navigation or print key stores 0 in Keypr. F3, Escape and unhandled keys store their own
    ''' code, which is what lets Activated detect a returning F3 search.
    ''' </summary>
    Private Sub PrtOikBeb_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        ' Dividing KeyData by &H10000 leaves only the modifier bits, so Shift is 0 only when no
        ' modifier is held.
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        If Shift = 0 Then
            Select Case KeyCode
                Case System.Windows.Forms.Keys.Enter
                    eventArgs.Handled = True
                    ' Enter acts like Down: Lbmodule moves focus on from the active TabIndex, and
                    ' arrow keys are re-enabled.
                    Lbmodule.KeyDown(Me, FldCnt, Me.ActiveControl.TabIndex, True)
                    KeyCode = 0
                    KeysEnable = True

                Case System.Windows.Forms.Keys.Up
                    eventArgs.Handled = True
                    If KeysEnable Then
                        Lbmodule.KeyUp(Me, FldCnt, Me.ActiveControl.TabIndex, True)
                        KeyCode = 0
                    End If

                Case System.Windows.Forms.Keys.Down
                    eventArgs.Handled = True
                    If KeysEnable Then
                        Lbmodule.KeyDown(Me, FldCnt, Me.ActiveControl.TabIndex, True)
                        KeyCode = 0
                    End If

                Case System.Windows.Forms.Keys.Escape
                    eventArgs.Handled = True
                    Exodos()

                Case System.Windows.Forms.Keys.F3
                    eventArgs.Handled = True
                    ' F3 opens the search form that matches the active box, as an MDI child of
                    ' Main, and only for range boxes 0 and 1, not for the mask box. The pick comes
                    ' back through Gcode when this form is activated again.
                    If Microsoft.VisualBasic.Left(Me.ActiveControl.Name, 5) = "Ccode" Then
                        If Ccode.GetIndex(Me.ActiveControl) <= 1 Then
                            LbCompSrch.MdiParent = Main
                            LbCompSrch.Show()
                        End If
                    End If
                    If Microsoft.VisualBasic.Left(Me.ActiveControl.Name, 5) = "Pcode" Then
                        If Pcode.GetIndex(Me.ActiveControl) <= 1 Then
                            ProSrch.MdiParent = Main
                            ProSrch.Show()
                        End If
                    End If
                    If Microsoft.VisualBasic.Left(Me.ActiveControl.Name, 5) = "Ecode" Then
                        If Ecode.GetIndex(Me.ActiveControl) <= 1 Then
                            ErgSrch.MdiParent = Main
                            ErgSrch.Show()
                        End If
                    End If

                Case System.Windows.Forms.Keys.F10
                    eventArgs.Handled = True
                    ' F10 prints with the current criteria.
                    PrtData()
                    KeyCode = 0

            End Select
        End If
        Keypr = KeyCode
    End Sub

    ''' <summary>
    ''' Selects the whole month text on entry, so a new value replaces it.
    ''' </summary>
    Private Sub Mon_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Mon.Enter
        Dim Index As Short = Mon.GetIndex(eventSender)

        Mon(Index).SelectionStart = 0
        Mon(Index).SelectionLength = Mon(Index).MaxLength
    End Sub

    ''' <summary>
    ''' Normalises the month through FixNumTxt, then replaces 0 or anything above 12 with
    ''' Month(Sdate). For example, typing 13 or clearing the box (Val gives 0) both yield the month
    ''' of Sdate.
    ''' </summary>
    Private Sub Mon_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Mon.Leave
        Dim Index As Short = Mon.GetIndex(eventSender)

        FixNumTxt(Mon(Index), 0, False)
        If Val(Mon(Index).Text) = 0 Or Val(Mon(Index).Text) > 12 Then Mon(Index).Text = Month(Sdate)
    End Sub

    Private Sub Etos_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Etos.Enter
        Etos.SelectionStart = 0
        Etos.SelectionLength = Etos.MaxLength
    End Sub

    ''' <summary>
    ''' A year shorter than four characters after FixNumTxt falls back to Year(Sdate).
    ''' </summary>
    Private Sub Etos_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Etos.Leave
        FixNumTxt(Etos, 0, False)
        If Len(Trim(Etos.Text)) < 4 Then Etos.Text = Year(Sdate)
    End Sub


    ''' <summary>
    ''' The first two toolbar buttons both print, after setting PopSelected to 1 or 2 from their
    ''' position; the third closes the form.
    ''' </summary>
    Private Sub Tools_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button1.Click, Button2.Click, Button3.Click
        Dim item As ToolStripItem = DirectCast(eventSender, ToolStripItem)
        Select Case item.Owner.Items.IndexOf(item)
            Case 0, 1
                PopSelected = item.Owner.Items.IndexOf(item) + 1
                PrtData()
            Case 2
                Exodos()
        End Select

    End Sub
    ''' <summary>
    ''' Recomputes enabled states after any company change. The project and employee boxes and Find
    ''' buttons 2-5 are enabled only when both company boxes hold the same non-blank text, because
    ''' their lookups are keyed by a single company code. The texts are compared as typed, without
    ''' trimming.
    ''' </summary>
    Private Sub FixAll()
        Pcode(0).Enabled = Ccode(0).Text = Ccode(1).Text And Trim(Ccode(0).Text) <> ""
        Pcode(1).Enabled = Pcode(0).Enabled
        Pcode(2).Enabled = Pcode(0).Enabled
        Ecode(0).Enabled = Ccode(0).Text = Ccode(1).Text And Trim(Ccode(0).Text) <> ""
        Ecode(1).Enabled = Ecode(0).Enabled
        Ecode(2).Enabled = Ecode(0).Enabled
        Find(2).Enabled = Pcode(0).Enabled
        Find(3).Enabled = Pcode(0).Enabled
        Find(4).Enabled = Ecode(0).Enabled
        Find(5).Enabled = Ecode(0).Enabled

        ' A changed company range drops any project and employee selection and restores the
        ' match-all masks.
        If Ccode(0).Text <> Ccode(1).Text Then
            Pcode(0).Text = ""
            Pcode(1).Text = ""
            Pcode(2).Text = New String("*", Pcode(2).MaxLength)
            Pper(0).Text = ""
            Pper(1).Text = ""
            Ecode(0).Text = ""
            Ecode(1).Text = ""
            Ecode(2).Text = New String("*", Ecode(2).MaxLength)
            Eepon(0).Text = ""
            Eepon(1).Text = ""
        End If
    End Sub
    ''' <summary>
    ''' Builds the report query from the form, runs it with a static read-only cursor and prints one
    ''' certificate per group of rows sharing fields 0, 1 and 2, at most three rows per page. An
    ''' error here or in a helper it calls shows a message box. Resume Next then continues with the
    ''' statement after the failing one in this procedure, so an error inside a helper abandons the
    ''' rest of that helper.
    ''' </summary>
    Private Sub PrtData()
        Dim o As Lbprint = New Lbprint
        Dim RstRslt As ADODB.Recordset = New ADODB.Recordset
        ' Rows written into Lins for the current page, from 0 to 3.
        Dim RecCnt As Byte
        ' Seventeen text lines, one per labelled quantity; each row adds a 16-character column to
        ' every line.
        Dim Lins(16) As String
        Dim Sline As String
        ' Local copies of the three boxes of each range; these shadow the class-level C and P
        ' arrays.
        Dim C(2) As String
        Dim P(2) As String
        Dim E(2) As String
        On Error GoTo PrtData_Error

        ' Zero makes the next activation return focus to the first company box.
        Keypr = 0
        C(0) = Ccode(0).Text
        C(1) = Ccode(1).Text
        C(2) = Ccode(2).Text
        ' Each from/to/mask triple goes through FixOria before it is used in the filter.
        FixOria(C(0), C(1), C(2))
        P(0) = Pcode(0).Text
        P(1) = Pcode(1).Text
        P(2) = Pcode(2).Text
        FixOria(P(0), P(1), P(2))
        E(0) = Ecode(0).Text
        E(1) = Ecode(1).Text
        E(2) = Ecode(2).Text
        FixOria(E(0), E(1), E(2))

        ' Joins OikApd to Oik on seven key columns, then to Company, Project, Ergaz and Ika.
        ' Column order matters because the helpers read fields by position. They count from the
        ' start for the OikApd and Project columns and from the end for the trailing named
        ' columns, e.g. Fields.Count - 1 is Ika.Iper and Fields.Count - 20 is Ergaz.Eepon.
        Sline = "Select OikApd.*,Project.*,Oik.Otriet,Oik.Oeidasf,Oik.Okadeid," & _
                     "Oik.Okyriak1,Oik.Okyriak2,Oik.Okyriak3,Oik.Okyriak4," & _
                     "Oik.Oapol1,Oik.Oapol2,Oik.Oapol3,Oik.Oapol4," & _
                     "Oik.Odiast1,Oik.Odiast2,Oik.Odiast3,Oik.Odiast4," & _
                     "Ergaz.Eepon,Ergaz.Eonoma,Ergaz.EonomPat,Ergaz.EonomMht,Ergaz.EhmGenDt," & _
                     "Ergaz.Eafm,Ergaz.EariMhtr,Ergaz.Eamk,Ergaz.Eoikokat," & _
                     "Company.Cepon,Company.Yepon,Company.Yonoma,Company.Ypateras,Company.CafmTayf," & _
                     "Company.Camt,Company.CnomMorf,Company.Codos,Company.Cpolh,Company.Ctk," & _
                     "Ika.Iper From ((((OikApd Inner Join Oik On (OikApd.AapodType = Oik.Oapod)" & _
                     " And (OikApd.Amonth = Oik.Omonth) And (OikApd.Aetos = Oik.Oetos) And (OikApd.Ecode = Oik.Ecode)" & _
                     " And (OikApd.Ccode = Oik.Ccode) And (OikApd.Pcode=Oik.Pcode) And (OikApd.Jcode=Oik.Jcode))" & _
                     " Inner Join Company On OikApd.Ccode = Company.Ccode)" & _
                     " Inner Join Project On (OikApd.Ccode=Project.Ccode) And (OikApd.Pcode=Project.Pcode))" & _
                     " Inner Join Ergaz On (OikApd.Ecode = Ergaz.Ecode) And (OikApd.Ccode = Ergaz.Ccode))" & _
                     " Inner Join Ika On Project.Pika = Ika.Icode Where"
        ' The year and month range always filter; Val turns blank boxes into 0.
        Sline = Sline & " OikApd.Aetos=" & Val(Etos.Text) & " And OikApd.Amonth>=" & Val(Mon(0).Text) & " And OikApd.Amonth<=" & Val(Mon(1).Text)
        ' And binds tighter than Or, so this tests: C(0) not blank, or C(1) not blank, or a mask
        ' other than ten asterisks. The project and employee filters are nested inside, so they
        ' apply only when some company criterion is present.
        If C(0) <> "" Or C(1) <> "" Or C(2) <> "" And C(2) <> New String("*", 10) Then
            Sline = Sline & " And OikApd.Ccode>='" & Replace(Trim(C(0)), "'", "''") & "' And OikApd.Ccode<='" & Replace(Trim(C(1)), "'", "''") & "'"
            If C(2) <> "" And C(2) <> New String("*", 10) Then
                Sline = Sline & " And OikApd.Ccode Like '" & Replace(Trim(C(2)), "'", "''") & "'"
            End If
            If P(0) <> "" Or P(1) <> "" Or P(2) <> "" And P(2) <> New String("*", 10) Then
                Sline = Sline & " And OikApd.Pcode>='" & Replace(Trim(P(0)), "'", "''") & "' And OikApd.Pcode<='" & Replace(Trim(P(1)), "'", "''") & "'"
                If P(2) <> "" And P(2) <> New String("*", 10) Then
                    Sline = Sline & " And OikApd.Pcode Like '" & Replace(Trim(P(2)), "'", "''") & "'"
                End If
            End If
            If E(0) <> "" Or E(1) <> "" Or E(2) <> "" And E(2) <> New String("*", 10) Then
                Sline = Sline & " And OikApd.Ecode>='" & Replace(Trim(E(0)), "'", "''") & "' And OikApd.Ecode<='" & Replace(Trim(E(1)), "'", "''") & "'"
                If E(2) <> "" And E(2) <> New String("*", 10) Then
                    Sline = Sline & " And OikApd.Ecode Like '" & Replace(Trim(E(2)), "'", "''") & "'"
                End If
            End If
        End If

        ' Sorting by Ccode, Pcode and Ecode first keeps the rows of one certificate adjacent,
        ' which the group-change test below relies on. Within a group, rows follow year, month and
        ' the two type columns.
        Sline = Sline & " Order By OikApd.Ccode,OikApd.Pcode,OikApd.Ecode,OikApd.Aetos" & _
                " ,OikApd.Amonth,OikApd.AapodType,OikApd.AapdType"

        ' The static cursor gives an exact RecordCount and allows the MovePrevious and MoveLast
        ' calls in PrtLins.
        RstRslt.Open(Sline, MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)

        ' With no rows, ErrMess(18) is shown and no print form is opened.
        If RstRslt.RecordCount > 0 Then
            o.MdiParent = Main
            o.Show()
            o.InitTitles("LbCompDt  ProDt     ErgDt", "Εταιρεία  Οικ.Εργο  Εργ/μενος")
            RecCnt = 0
            RstRslt.MoveFirst()
            ' Group key of the certificate being built, taken from fields 0, 2 and 1.
            Dim OldLbCode As String = Trim(RstRslt.Fields(0).Value)
            Dim OldProDt As String = Trim(RstRslt.Fields(2).Value)
            Dim OldErgDt As String = Trim(RstRslt.Fields(1).Value)
            Do
                ' A fresh page starts with the header and blank labels from PrtFrstPg before its
                ' first row is added.
                If RecCnt = 0 Then PrtFrstPg(o, RstRslt, Lins)
                FixLins(RstRslt, RecCnt, Lins)

                ' The position now sits one past the row just added. PrtLins steps back to that
                ' row and PrtLastPg steps forward again, so after a flush the recordset is where
                ' this MoveNext left it.
                RstRslt.MoveNext()
                If Not RstRslt.EOF Then
                    ' A changed key flushes the current page, and the next pass starts a new
                    ' certificate.
                    If OldLbCode <> Trim(RstRslt.Fields(0).Value) Or OldProDt <> Trim(RstRslt.Fields(2).Value) Or OldErgDt <> Trim(RstRslt.Fields(1).Value) Then
                        If RecCnt <> 0 Then
                            PrtLins(RstRslt, o, Lins)
                            PrtLastPg(o, RstRslt)
                            RecCnt = 0
                        End If
                        OldLbCode = Trim(RstRslt.Fields(0).Value)
                        OldProDt = Trim(RstRslt.Fields(2).Value)
                        OldErgDt = Trim(RstRslt.Fields(1).Value)
                    End If
                End If
                ' A page holds at most three rows. The 22-character labels plus 3 × 16 make 70 of
                ' the 80 columns, and a fourth row would make the pad count in PrtLins negative. A
                ' group longer than three rows continues on further pages, each with its own
                ' header and footer.
                If RecCnt = 3 Then
                    PrtLins(RstRslt, o, Lins)
                    PrtLastPg(o, RstRslt)
                    RecCnt = 0
                End If
            Loop While Not RstRslt.EOF()
            ' Flushes a last partial page. A page flushed just as EOF was reached leaves RecCnt at
            ' 0, so nothing is printed twice.
            If RecCnt <> 0 Then
                PrtLins(RstRslt, o, Lins)
                PrtLastPg(o, RstRslt)
            End If
            ' Once all lines are queued, the Lbprint form gets an 80-space title, then Initprint
            ' and PictPages are called on it.
            o.FixTitles(New String(" ", 80) & "|", 0, True)
            o.Initprint(80, 1, 0)
            o.PictPages()
        Else
            ErrMess(18)
        End If
        RstRslt.Close()
        Exit Sub

PrtData_Error:
        MsgBox(Err.Number & " " & Err.Description, MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ !!!")
        Resume Next
    End Sub
    ''' <summary>
    ''' Writes the certificate header for the current row and resets Lins. Each text line is padded
    ''' to 80 characters and followed by "0    ". The second PutLine argument is field 0 padded to
    ''' 47, then fields 0 and 2 padded to 10 each; the employee lines append 27 more spaces and
    ''' fields 0 and 1 padded to 10. Padding uses 80 - Len, so a value wider than its space raises
    ''' an error that PrtData reports.
    ''' </summary>
    Private Sub PrtFrstPg(ByRef Prt As Lbprint, ByRef RstRslt As ADODB.Recordset, ByRef Lins() As String)
        Dim Astr As String
        Dim Termat As String
        Prt.PutLine(New String(" ", 31) + "ΒΕΒΑΙΩΣΗ ΕΡΓΟΔΟΤΗ" + New String(" ", 32) + "0    ", "")
        Prt.PutLine(New String(" ", 80) + "0    ", "")
        ' Employer name: field 29 is used when it is not blank. Otherwise Company.CnomMorf (Count
        ' - 5) decides: blank or ΑΤΟΜΙΚΗ prints Yepon and Yonoma (Count - 10 and Count - 9), and
        ' any other value prints Cepon (Count - 11).
        If Trim(RstRslt.Fields(29).Value) <> "" Then
            Astr = "ΕΠΩΝΥΜΙΑ ΕΡΓΟΔΟΤΗ:   " & RstRslt.Fields(29).Value
        Else
            If Trim(RstRslt.Fields(RstRslt.Fields.Count - 5).Value) = "" Or Trim(RstRslt.Fields(RstRslt.Fields.Count - 5).Value) = "ΑΤΟΜΙΚΗ" Then
                Astr = "ΕΠΩΝΥΜΙΑ ΕΡΓΟΔΟΤΗ:   " & RstRslt.Fields(RstRslt.Fields.Count - 10).Value & " " & RstRslt.Fields(RstRslt.Fields.Count - 9).Value
            Else
                Astr = "ΕΠΩΝΥΜΙΑ ΕΡΓΟΔΟΤΗ:   " & RstRslt.Fields(RstRslt.Fields.Count - 11).Value
            End If
        End If
        Astr = Astr & New String(" ", 80 - Len(Astr))
        Prt.PutLine(Astr & "0    ", RstRslt.Fields(0).Value & New String(" ", 47 - Len(RstRslt.Fields(0).Value)) & _
                        RstRslt.Fields(0).Value & New String(" ", 10 - Len(RstRslt.Fields(0).Value)) & RstRslt.Fields(2).Value & _
                        New String(" ", 10 - Len(RstRslt.Fields(2).Value)))
        Astr = ""
        ' The second employer line follows the same choice: fields 30 and 31, or Ypateras (Count -
        ' 8) for the blank/ΑΤΟΜΙΚΗ case, or nothing.
        If Trim(RstRslt.Fields(29).Value) <> "" Then
            Astr = New String(" ", 21) & RstRslt.Fields(30).Value & RstRslt.Fields(31).Value
        Else
            If Trim(RstRslt.Fields(RstRslt.Fields.Count - 5).Value) = "" Or Trim(RstRslt.Fields(RstRslt.Fields.Count - 5).Value) = "ΑΤΟΜΙΚΗ" Then
                Astr = New String(" ", 21) & RstRslt.Fields(RstRslt.Fields.Count - 8).Value
            End If
        End If
        Astr = Astr & New String(" ", 80 - Len(Astr))
        Prt.PutLine(Astr & "0    ", RstRslt.Fields(0).Value & New String(" ", 47 - Len(RstRslt.Fields(0).Value)) & _
                        RstRslt.Fields(0).Value & New String(" ", 10 - Len(RstRslt.Fields(0).Value)) & RstRslt.Fields(2).Value & _
                        New String(" ", 10 - Len(RstRslt.Fields(2).Value)))
        ' Third line: with field 29 set, it prints fields 35, 36 and 23. Otherwise it prints ten
        ' characters of Camt (Count - 6) from position 5, CafmTayf (Count - 7) and field 23.
        If Trim(RstRslt.Fields(29).Value) <> "" Then
            Astr = "Α.M.E.:" & Trim(RstRslt.Fields(35).Value) & New String(" ", 10 - Len(RstRslt.Fields(35).Value)) & "    Α.Φ.Μ.:" & RstRslt.Fields(36).Value & _
                        "    AMOE:" & RstRslt.Fields(23).Value
        Else
            Astr = "Α.M.E.:" & Mid(RstRslt.Fields(RstRslt.Fields.Count - 6).Value, 5, 10) & "    Α.Φ.Μ. " & RstRslt.Fields(RstRslt.Fields.Count - 7).Value & _
                        "    AMOE:" & RstRslt.Fields(23).Value
        End If
        Astr = Astr & New String(" ", 80 - Len(Astr))
        Prt.PutLine(Astr & "0    ", RstRslt.Fields(0).Value & New String(" ", 47 - Len(RstRslt.Fields(0).Value)) & _
                        RstRslt.Fields(0).Value & New String(" ", 10 - Len(RstRslt.Fields(0).Value)) & RstRslt.Fields(2).Value & _
                        New String(" ", 10 - Len(RstRslt.Fields(2).Value)))
        Astr = "ΕΙΔΟΣ ΕΡΓΟΥ      :   " & RstRslt.Fields(21).Value
        Astr = Astr & New String(" ", 80 - Len(Astr))
        Prt.PutLine(Astr & "0    ", RstRslt.Fields(0).Value & New String(" ", 47 - Len(RstRslt.Fields(0).Value)) & _
                        RstRslt.Fields(0).Value & New String(" ", 10 - Len(RstRslt.Fields(0).Value)) & RstRslt.Fields(2).Value & _
                        New String(" ", 10 - Len(RstRslt.Fields(2).Value)))
        Astr = New String(" ", 21) & RstRslt.Fields(22).Value
        Astr = Astr & New String(" ", 80 - Len(Astr))
        Prt.PutLine(Astr & "0    ", RstRslt.Fields(0).Value & New String(" ", 47 - Len(RstRslt.Fields(0).Value)) & _
                        RstRslt.Fields(0).Value & New String(" ", 10 - Len(RstRslt.Fields(0).Value)) & RstRslt.Fields(2).Value & _
                        New String(" ", 10 - Len(RstRslt.Fields(2).Value)))
        Prt.PutLine(New String(" ", 21) & "ΑΡΜΟΔΙΟ ΥΠΟΚΑΤΆΣΤΗΜΑ ΙΚΑ ΕΛΕΓΧΟΥ" & New String(" ", 27) & "0    ", _
                    RstRslt.Fields(0).Value & New String(" ", 47 - Len(RstRslt.Fields(0).Value)) & _
                        RstRslt.Fields(0).Value & New String(" ", 10 - Len(RstRslt.Fields(0).Value)) & RstRslt.Fields(2).Value & _
                        New String(" ", 10 - Len(RstRslt.Fields(2).Value)))
        ' The last three characters of field 24 fill a 21-character first part, followed by
        ' Ika.Iper (Count - 1).
        Astr = "ΚΩΔΙΚΟΣ " & Microsoft.VisualBasic.Right(RstRslt.Fields(24).Value, 3)
        Astr = Astr & New String(" ", 21 - Len(Astr)) & "ΟΝΟΜΑΣΙΑ " & RstRslt.Fields(RstRslt.Fields.Count - 1).Value
        Astr = Astr & New String(" ", 80 - Len(Astr))
        Prt.PutLine(Astr & "0    ", RstRslt.Fields(0).Value & New String(" ", 47 - Len(RstRslt.Fields(0).Value)) & _
                        RstRslt.Fields(0).Value & New String(" ", 10 - Len(RstRslt.Fields(0).Value)) & RstRslt.Fields(2).Value & _
                        New String(" ", 10 - Len(RstRslt.Fields(2).Value)))
        Prt.PutLine(New String(" ", 80) & "0    ", "")
        Prt.PutLine("Βεβαιώνουμε οτι:" & New String(" ", 64) & "0    ", "")
        Prt.PutLine("Ο/Η Ασφαλισμένος/η με τα κάτωθι ατομικά και ασφαλιστικά στοιχεία απασχολήθηκε" & "   0    ", "")
        Prt.PutLine("στην επιχείρηση μας και συγκεκριμένα στο ανωτέρω αναφερόμενο εργο" & New String(" ", 15) & "0    ", "")
        Prt.PutLine("κατά τις μισθολογικές περιόδους που ακολουθούν." & New String(" ", 33) & "0    ", "")
        Prt.PutLine(New String(" ", 80) & "0    ", "")
        Astr = "ΑΡΙΘΜ.ΜΗΤΡΩΟΥ.ΑΣΦ:   "
        ' EariMhtr (Count - 14) keeps its first nine characters, trimmed and left-padded with
        ' zeros to 9, e.g. "12345" prints as "000012345".
        Termat = Trim(Mid(RstRslt.Fields(RstRslt.Fields.Count - 14).Value, 1, 9))
        Astr = Astr & New String("0", 9 - Len(Termat)) & Termat
        Astr = Astr & New String(" ", 80 - Len(Astr))
        Prt.PutLine(Astr & "0    ", RstRslt.Fields(0).Value & New String(" ", 47 - Len(RstRslt.Fields(0).Value)) & _
                    RstRslt.Fields(0).Value & New String(" ", 10 - Len(RstRslt.Fields(0).Value)) & RstRslt.Fields(2).Value & _
                    New String(" ", 10 - Len(RstRslt.Fields(2).Value)) & New String(" ", 47 - Len(RstRslt.Fields(0).Value & New String(" ", 10 - Len(RstRslt.Fields(0).Value)) & RstRslt.Fields(2).Value & _
                    New String(" ", 10 - Len(RstRslt.Fields(2).Value)))) & RstRslt.Fields(0).Value & New String(" ", 10 - Len(RstRslt.Fields(0).Value)) & RstRslt.Fields(1).Value & New String(" ", 10 - Len(RstRslt.Fields(1).Value)))
        Astr = "Α.Μ.Κ.Α:             "
        ' Eamk (Count - 13) is left-padded with zeros to 11 characters.
        Termat = RstRslt.Fields(RstRslt.Fields.Count - 13).Value
        Astr = Astr & New String("0", 11 - Len(Termat)) & Termat
        Astr = Astr & New String(" ", 80 - Len(Astr))
        Prt.PutLine(Astr & "0    ", RstRslt.Fields(0).Value & New String(" ", 47 - Len(RstRslt.Fields(0).Value)) & _
                    RstRslt.Fields(0).Value & New String(" ", 10 - Len(RstRslt.Fields(0).Value)) & RstRslt.Fields(2).Value & _
                    New String(" ", 10 - Len(RstRslt.Fields(2).Value)) & New String(" ", 47 - Len(RstRslt.Fields(0).Value & New String(" ", 10 - Len(RstRslt.Fields(0).Value)) & RstRslt.Fields(2).Value & _
                    New String(" ", 10 - Len(RstRslt.Fields(2).Value)))) & RstRslt.Fields(0).Value & New String(" ", 10 - Len(RstRslt.Fields(0).Value)) & RstRslt.Fields(1).Value & New String(" ", 10 - Len(RstRslt.Fields(1).Value)))
        Astr = "ΕΠΩΝΥΜΟ:             " & RstRslt.Fields(RstRslt.Fields.Count - 20).Value
        Astr = Astr & New String(" ", 80 - Len(Astr))
        Prt.PutLine(Astr & "0    ", RstRslt.Fields(0).Value & New String(" ", 47 - Len(RstRslt.Fields(0).Value)) & _
                    RstRslt.Fields(0).Value & New String(" ", 10 - Len(RstRslt.Fields(0).Value)) & RstRslt.Fields(2).Value & _
                    New String(" ", 10 - Len(RstRslt.Fields(2).Value)) & New String(" ", 47 - Len(RstRslt.Fields(0).Value & New String(" ", 10 - Len(RstRslt.Fields(0).Value)) & RstRslt.Fields(2).Value & _
                    New String(" ", 10 - Len(RstRslt.Fields(2).Value)))) & RstRslt.Fields(0).Value & New String(" ", 10 - Len(RstRslt.Fields(0).Value)) & RstRslt.Fields(1).Value & New String(" ", 10 - Len(RstRslt.Fields(1).Value)))
        Astr = "ΟΝΟΜΑ:               " & RstRslt.Fields(RstRslt.Fields.Count - 19).Value
        Astr = Astr & New String(" ", 80 - Len(Astr))
        Prt.PutLine(Astr & "0    ", RstRslt.Fields(0).Value & New String(" ", 47 - Len(RstRslt.Fields(0).Value)) & _
                    RstRslt.Fields(0).Value & New String(" ", 10 - Len(RstRslt.Fields(0).Value)) & RstRslt.Fields(2).Value & _
                    New String(" ", 10 - Len(RstRslt.Fields(2).Value)) & New String(" ", 47 - Len(RstRslt.Fields(0).Value & New String(" ", 10 - Len(RstRslt.Fields(0).Value)) & RstRslt.Fields(2).Value & _
                    New String(" ", 10 - Len(RstRslt.Fields(2).Value)))) & RstRslt.Fields(0).Value & New String(" ", 10 - Len(RstRslt.Fields(0).Value)) & RstRslt.Fields(1).Value & New String(" ", 10 - Len(RstRslt.Fields(1).Value)))
        Astr = "ONOMA ΠΑΤΡΟΣ:        " & RstRslt.Fields(RstRslt.Fields.Count - 18).Value
        Astr = Astr & New String(" ", 80 - Len(Astr))
        Prt.PutLine(Astr & "0    ", RstRslt.Fields(0).Value & New String(" ", 47 - Len(RstRslt.Fields(0).Value)) & _
                    RstRslt.Fields(0).Value & New String(" ", 10 - Len(RstRslt.Fields(0).Value)) & RstRslt.Fields(2).Value & _
                    New String(" ", 10 - Len(RstRslt.Fields(2).Value)) & New String(" ", 47 - Len(RstRslt.Fields(0).Value & New String(" ", 10 - Len(RstRslt.Fields(0).Value)) & RstRslt.Fields(2).Value & _
                    New String(" ", 10 - Len(RstRslt.Fields(2).Value)))) & RstRslt.Fields(0).Value & New String(" ", 10 - Len(RstRslt.Fields(0).Value)) & RstRslt.Fields(1).Value & New String(" ", 10 - Len(RstRslt.Fields(1).Value)))
        Astr = "ΟΝΟΜΑ ΜΗΤΡΟΣ:        " & RstRslt.Fields(RstRslt.Fields.Count - 17).Value
        Astr = Astr & New String(" ", 80 - Len(Astr))
        Prt.PutLine(Astr & "0    ", RstRslt.Fields(0).Value & New String(" ", 47 - Len(RstRslt.Fields(0).Value)) & _
                RstRslt.Fields(0).Value & New String(" ", 10 - Len(RstRslt.Fields(0).Value)) & RstRslt.Fields(2).Value & _
                New String(" ", 10 - Len(RstRslt.Fields(2).Value)) & New String(" ", 47 - Len(RstRslt.Fields(0).Value & New String(" ", 10 - Len(RstRslt.Fields(0).Value)) & RstRslt.Fields(2).Value & _
                New String(" ", 10 - Len(RstRslt.Fields(2).Value)))) & RstRslt.Fields(0).Value & New String(" ", 10 - Len(RstRslt.Fields(0).Value)) & RstRslt.Fields(1).Value & New String(" ", 10 - Len(RstRslt.Fields(1).Value)))
        ' EhmGenDt (Count - 16) is read as ddmmyyyy, e.g. "05031980" prints as 05/03/1980.
        Astr = "ΗΜ/ΝΙΑ ΓΕΝΝΗΣΗΣ:     " & Mid(RstRslt.Fields(RstRslt.Fields.Count - 16).Value, 1, 2) & _
                          "/" & Mid(RstRslt.Fields(RstRslt.Fields.Count - 16).Value, 3, 2) & _
                          "/" & Mid(RstRslt.Fields(RstRslt.Fields.Count - 16).Value, 5, 4)
        Astr = Astr & New String(" ", 80 - Len(Astr))
        Prt.PutLine(Astr & "0    ", RstRslt.Fields(0).Value & New String(" ", 47 - Len(RstRslt.Fields(0).Value)) & _
                RstRslt.Fields(0).Value & New String(" ", 10 - Len(RstRslt.Fields(0).Value)) & RstRslt.Fields(2).Value & _
                New String(" ", 10 - Len(RstRslt.Fields(2).Value)) & New String(" ", 47 - Len(RstRslt.Fields(0).Value & New String(" ", 10 - Len(RstRslt.Fields(0).Value)) & RstRslt.Fields(2).Value & _
                New String(" ", 10 - Len(RstRslt.Fields(2).Value)))) & RstRslt.Fields(0).Value & New String(" ", 10 - Len(RstRslt.Fields(0).Value)) & RstRslt.Fields(1).Value & New String(" ", 10 - Len(RstRslt.Fields(1).Value)))
        Astr = "Α.Φ.Μ.:              " & RstRslt.Fields(RstRslt.Fields.Count - 15).Value
        Astr = Astr & New String(" ", 80 - Len(Astr))
        Prt.PutLine(Astr & "0    ", RstRslt.Fields(0).Value & New String(" ", 47 - Len(RstRslt.Fields(0).Value)) & _
                RstRslt.Fields(0).Value & New String(" ", 10 - Len(RstRslt.Fields(0).Value)) & RstRslt.Fields(2).Value & _
                New String(" ", 10 - Len(RstRslt.Fields(2).Value)) & New String(" ", 47 - Len(RstRslt.Fields(0).Value & New String(" ", 10 - Len(RstRslt.Fields(0).Value)) & RstRslt.Fields(2).Value & _
                New String(" ", 10 - Len(RstRslt.Fields(2).Value)))) & RstRslt.Fields(0).Value & New String(" ", 10 - Len(RstRslt.Fields(0).Value)) & RstRslt.Fields(1).Value & New String(" ", 10 - Len(RstRslt.Fields(1).Value)))
        ' Eoikokat (Count - 12): 0 prints ΕΓΓΑΜΟΣ, and any other value prints ΑΓΑΜΟΣ.
        Astr = "ΑΓΑΜΟΣ\ΕΓΓΑΜΟΣ:      " & IIf(RstRslt.Fields(RstRslt.Fields.Count - 12).Value = 0, "ΕΓΓΑΜΟΣ", "ΑΓΑΜΟΣ")
        Astr = Astr & New String(" ", 80 - Len(Astr))
        Prt.PutLine(Astr & "0    ", RstRslt.Fields(0).Value & New String(" ", 47 - Len(RstRslt.Fields(0).Value)) & _
                        RstRslt.Fields(0).Value & New String(" ", 10 - Len(RstRslt.Fields(0).Value)) & RstRslt.Fields(2).Value & _
                        New String(" ", 10 - Len(RstRslt.Fields(2).Value)) & New String(" ", 47 - Len(RstRslt.Fields(0).Value & New String(" ", 10 - Len(RstRslt.Fields(0).Value)) & RstRslt.Fields(2).Value & _
                        New String(" ", 10 - Len(RstRslt.Fields(2).Value)))) & RstRslt.Fields(0).Value & New String(" ", 10 - Len(RstRslt.Fields(0).Value)) & RstRslt.Fields(1).Value & New String(" ", 10 - Len(RstRslt.Fields(1).Value)))
        ' Field 50 is printed as is. This line carries no key string; the blank line after it
        ' does.
        Astr = "ΑΡΙΘΜΟΣ ΤΡΙΕΤΙΩΝ:    " & CStr(RstRslt.Fields(50).Value)
        Astr = Astr & New String(" ", 80 - Len(Astr))
        Prt.PutLine(Astr & "0    ", "")
        Prt.PutLine(New String(" ", 80) & "0    ", RstRslt.Fields(0).Value & New String(" ", 47 - Len(RstRslt.Fields(0).Value)) & _
                RstRslt.Fields(0).Value & New String(" ", 10 - Len(RstRslt.Fields(0).Value)) & RstRslt.Fields(2).Value & _
                New String(" ", 10 - Len(RstRslt.Fields(2).Value)) & New String(" ", 47 - Len(RstRslt.Fields(0).Value & New String(" ", 10 - Len(RstRslt.Fields(0).Value)) & RstRslt.Fields(2).Value & _
                New String(" ", 10 - Len(RstRslt.Fields(2).Value)))) & RstRslt.Fields(0).Value & New String(" ", 10 - Len(RstRslt.Fields(0).Value)) & RstRslt.Fields(1).Value & New String(" ", 10 - Len(RstRslt.Fields(1).Value)))
        ' Resets the 17 labels so FixLins starts the new page from empty columns.
        InitLines(Lins)
    End Sub

    ''' <summary>
    ''' Writes the fixed closing text and the date of Sdate, then moves one row forward; the final
    ''' line carries "0#   " instead of "0    ". The MoveNext undoes the step back made by PrtLins,
    ''' so it must follow exactly one PrtLins. At EOF, PrtLins moved to the last row and this step
    ''' returns to EOF.
    ''' </summary>
    Private Sub PrtLastPg(ByRef Prt As Lbprint, ByRef RstRslt As ADODB.Recordset)

        Prt.PutLine("Η παραπάνω βεβαίωση χορηγείται για απόδειξη της ασφάλισης στις" & New String(" ", 18) & "0    ", RstRslt.Fields(0).Value & New String(" ", 47 - Len(RstRslt.Fields(0).Value)) & _
                    RstRslt.Fields(0).Value & New String(" ", 10 - Len(RstRslt.Fields(0).Value)) & RstRslt.Fields(2).Value & _
                    New String(" ", 10 - Len(RstRslt.Fields(2).Value)))
        Prt.PutLine("προαναφερόμενες περιόδους." & New String(" ", 54) & "0    ", RstRslt.Fields(0).Value & New String(" ", 47 - Len(RstRslt.Fields(0).Value)) & _
                    RstRslt.Fields(0).Value & New String(" ", 10 - Len(RstRslt.Fields(0).Value)) & RstRslt.Fields(2).Value & _
                    New String(" ", 10 - Len(RstRslt.Fields(2).Value)))
        Prt.PutLine(New String(" ", 80) & "0    ", "")
        Prt.PutLine("ΠΑΡΑΤΗΡΗΣΗ" & New String(" ", 70) & "0    ", RstRslt.Fields(0).Value & New String(" ", 47 - Len(RstRslt.Fields(0).Value)) & _
                    RstRslt.Fields(0).Value & New String(" ", 10 - Len(RstRslt.Fields(0).Value)) & RstRslt.Fields(2).Value & _
                    New String(" ", 10 - Len(RstRslt.Fields(2).Value)))
        Prt.PutLine("Τα αναγραφόμενα στην παρούσα βεβαίωση ασφαλιστικά στοιχεία λαμβάνονται υπ' οψη" & "  0    ", RstRslt.Fields(0).Value & New String(" ", 47 - Len(RstRslt.Fields(0).Value)) & _
                    RstRslt.Fields(0).Value & New String(" ", 10 - Len(RstRslt.Fields(0).Value)) & RstRslt.Fields(2).Value & _
                    New String(" ", 10 - Len(RstRslt.Fields(2).Value)))
        Prt.PutLine("μέχρι την επεξεργασία της Αναλυτικής Περιοδικής Δήλωσης των συγκεκριμένων" & "       0    ", RstRslt.Fields(0).Value & New String(" ", 47 - Len(RstRslt.Fields(0).Value)) & _
                    RstRslt.Fields(0).Value & New String(" ", 10 - Len(RstRslt.Fields(0).Value)) & RstRslt.Fields(2).Value & _
                    New String(" ", 10 - Len(RstRslt.Fields(2).Value)))
        Prt.PutLine("μισθολογικών περιόδων και την υποβολή και εκδοση από το ΙΚΑ του αντιστχοίχου" & "    0    ", RstRslt.Fields(0).Value & New String(" ", 47 - Len(RstRslt.Fields(0).Value)) & _
                    RstRslt.Fields(0).Value & New String(" ", 10 - Len(RstRslt.Fields(0).Value)) & RstRslt.Fields(2).Value & _
                    New String(" ", 10 - Len(RstRslt.Fields(2).Value)))
        Prt.PutLine("αποσπάσματος Ατομικού Λογαριασμού Ασφάλισης" & New String(" ", 37) & "0    ", RstRslt.Fields(0).Value & New String(" ", 47 - Len(RstRslt.Fields(0).Value)) & _
                    RstRslt.Fields(0).Value & New String(" ", 10 - Len(RstRslt.Fields(0).Value)) & RstRslt.Fields(2).Value & _
                    New String(" ", 10 - Len(RstRslt.Fields(2).Value)))
        Prt.PutLine(New String(" ", 80) & "0    ", "")
        Prt.PutLine(New String(" ", 39) & Format(Sdate, "dd/MM/yyyy") & "     Υπογραφή-Σφραγίδα" & New String(" ", 9) & "0#   ", "")
        RstRslt.MoveNext()
    End Sub
    ''' <summary>
    ''' Each label is 22 characters wide, so together with three 16-character columns it fits the
    ''' 80-column line.
    ''' </summary>
    Private Sub InitLines(ByRef Lins() As String)
        Lins(0) = "ΥΠΟΚΑΤΑΣΤΗΜΑ ΙΚΑ:     "
        Lins(1) = "ΚΥΡΙΑΚΕΣ:             "
        Lins(2) = "ΚΩΔΙΚΟΣ ΕΙΔΙΚΟΤΗΤΑΣ:  "
        Lins(3) = "ΕΙΔ.ΠΕΡΙΠΤ.ΑΣΦΑΛ.:    "
        Lins(4) = "ΠΑΚΕΤΟ ΚΑΛΥΨΗΣ:       "
        Lins(5) = "ΑΠΟ ΗΜ/ΝΙΑ ΑΠΑΣΧ.:    "
        Lins(6) = "ΕΩΣ ΗΜ/ΝΙΑ ΑΠΑΣΧ:     "
        Lins(7) = "ΤΥΠΟΣ ΑΠΟΔΟΧΩΝ:       "
        Lins(8) = "ΗΜΕΡΕΣ ΑΠΑΣΧΟΛΗΣΗΣ:   "
        Lins(9) = "ΗΜΕΡΟΜΙΣΘΙΟ:          "
        Lins(10) = "ΑΠΟΔΟΧΕΣ:             "
        Lins(11) = "ΚΑΤ.ΦΑΣΗ Η ΕΡΓ.ΔΗΜ:   "
        Lins(12) = "HΜ.ΑΠΟΛΟΓΙΣΤΙΚΩΝ:     "
        Lins(13) = "ΕΙΣΦΟΡΕΣ ΑΣΦΑΛΙΣΜ.:   "
        Lins(14) = "ΕΙΣΦΟΡΕΣ ΕΡΓΟΔΟΤΗ:    "
        Lins(15) = "ΣΥΝΟΛΙΚΕΣ ΕΙΣΦΟΡΕΣ:   "
        Lins(16) = "ΚΑΤΑΒΛ.ΕΙΣΦΟΡΕΣ:      "
    End Sub

    ''' <summary>
    ''' Appends the current row as one 16-character column to each of the 17 lines and counts it in
    ''' RecCnt. Most numbers are right-aligned in 15 characters plus a trailing space; codes and
    ''' dates are left-aligned and padded to 16. Field 7 steers several lines: only the value 0
    ''' prints Sundays, a daily wage and a figure from the block at 57, and subtracts that figure
    ''' from the days in field 8.
    ''' </summary>
    Private Sub FixLins(ByRef RstRslt As ADODB.Recordset, ByRef RecCnt As Byte, ByRef Lins() As String)
        Dim Astr As String
        Dim OkOfst As Byte
        Dim i As Byte

        ' Finds which of fields 61 to 64 equals fields 14 and 15 joined. The first match gives the
        ' slot used in the four-wide blocks at 53 and 57, and no match leaves slot 0.
        OkOfst = 0
        For i = 0 To 3
            If RstRslt.Fields(14).Value & RstRslt.Fields(15).Value = RstRslt.Fields(i + 61).Value Then
                OkOfst = i
                Exit For
            End If
        Next
        RecCnt = RecCnt + 1
        ' Uses the last three characters of field 16, or of field 24 when field 16 is blank.
        Lins(0) = Lins(0) & IIf(Trim(RstRslt.Fields(16).Value) = "", Microsoft.VisualBasic.Right(RstRslt.Fields(24).Value, 3), Microsoft.VisualBasic.Right(RstRslt.Fields(16).Value, 3)) & New String(" ", 13)
        Lins(1) = Lins(1) & IIf(RstRslt.Fields(7).Value = 0, CStr(RstRslt.Fields(OkOfst + 53).Value), "0") & New String(" ", 15)
        ' Field 52 is zero-padded to 6 digits and field 51 to 2, e.g. 5 becomes 05.
        Lins(2) = Lins(2) & New String("0", 6 - Len(RstRslt.Fields(52).Value)) & RstRslt.Fields(52).Value & New String(" ", 10)
        Lins(3) = Lins(3) & New String("0", 2 - Len(RstRslt.Fields(51).Value)) & RstRslt.Fields(51).Value & New String(" ", 14)
        Lins(4) = Lins(4) & RstRslt.Fields(13).Value & New String(" ", 16 - Len(RstRslt.Fields(13).Value))
        ' Dates in ddmmyyyy form print as dd/mm/yyyy plus 6 spaces, 16 wide in all; a blank date
        ' leaves 16 spaces.
        If Trim(RstRslt.Fields(14).Value) <> "" Then Lins(5) = Lins(5) & Mid(RstRslt.Fields(14).Value, 1, 2) & "/" & Mid(RstRslt.Fields(14).Value, 3, 2) & "/" & Mid(RstRslt.Fields(14).Value, 5, 4) & New String(" ", 6) Else Lins(5) = Lins(5) & New String(" ", 16)
        If Trim(RstRslt.Fields(15).Value) <> "" Then Lins(6) = Lins(6) & Mid(RstRslt.Fields(15).Value, 1, 2) & "/" & Mid(RstRslt.Fields(15).Value, 3, 2) & "/" & Mid(RstRslt.Fields(15).Value, 5, 4) & New String(" ", 6) Else Lins(6) = Lins(6) & New String(" ", 16)
        ' Field 7 maps to a two-digit code: 0→01, 6→08, 7→09, 9→11, 11→14. Any other value adds no
        ' code, only the 14 spaces.
        Select Case RstRslt.Fields(7).Value
            Case 0
                Lins(7) = Lins(7) & "01"
            Case 6
                Lins(7) = Lins(7) & "08"
            Case 7
                Lins(7) = Lins(7) & "09"
            Case 9
                Lins(7) = Lins(7) & "11"
            Case 11
                Lins(7) = Lins(7) & "14"
        End Select
        Lins(7) = Lins(7) & New String(" ", 14)
        ' When field 7 is 0, the days are field 8 minus the slot's value from the block at 57,
        ' e.g. 25 - 3 = 22, printed as 13 spaces, 22 and a space.
        If RstRslt.Fields(7).Value = 0 Then
            Astr = RstRslt.Fields(8).Value - RstRslt.Fields(OkOfst + 57).Value
        Else
            Astr = RstRslt.Fields(8).Value
        End If
        Lins(8) = Lins(8) & New String(" ", 15 - Len(Astr)) & Astr & " "
        If RstRslt.Fields(7).Value = 0 Then
            ' Amounts are held in hundredths, so 123456 formats as 1,234.56 with the current
            ' culture's separators. A result longer than 15 characters prints 15 asterisks
            ' instead.
            Astr = Format(RstRslt.Fields(9).Value / 100, "###,###,##0.00")
        Else
            Astr = ""
        End If
        If Len(Astr) > 15 Then Astr = New String("*", 15)
        Lins(9) = Lins(9) & New String(" ", 15 - Len(Astr)) & Astr & " "
        Astr = Format(RstRslt.Fields(10).Value / 100, "###,###,##0.00")
        If Len(Astr) > 15 Then Astr = New String("*", 15)
        Lins(10) = Lins(10) & New String(" ", 15 - Len(Astr)) & Astr & " "
        Lins(11) = Lins(11) & RstRslt.Fields(3).Value & New String(" ", 16 - Len(RstRslt.Fields(3).Value))
        ' When field 7 is 0, the slot's value from the block at 57 is printed right-aligned;
        ' otherwise a right-aligned 0 is printed.
        Lins(12) = Lins(12) & IIf(RstRslt.Fields(7).Value = 0, New String(" ", 15 - Len(RstRslt.Fields(OkOfst + 57).Value)) & CStr(RstRslt.Fields(OkOfst + 57).Value) & " ", New String(" ", 14) & "0 ")
        Astr = Format(RstRslt.Fields(11).Value / 100, "###,###,##0.00")
        If Len(Astr) > 15 Then Astr = New String("*", 15)
        Lins(13) = Lins(13) & New String(" ", 15 - Len(Astr)) & Astr & " "
        Astr = Format(RstRslt.Fields(12).Value / 100, "###,###,##0.00")
        If Len(Astr) > 15 Then Astr = New String("*", 15)
        Lins(14) = Lins(14) & New String(" ", 15 - Len(Astr)) & Astr & " "
        ' The sum of fields 11 and 12 is printed on both of the last two lines.
        Astr = Format((RstRslt.Fields(11).Value + RstRslt.Fields(12).Value) / 100, "###,###,##0.00")
        If Len(Astr) > 15 Then Astr = New String("*", 15)
        Lins(15) = Lins(15) & New String(" ", 15 - Len(Astr)) & Astr & " "
        Lins(16) = Lins(16) & New String(" ", 15 - Len(Astr)) & Astr & " "
    End Sub
    ''' <summary>
    ''' Steps back to the last row written into Lins, so the key string describes that row: MoveLast
    ''' when the loop has already reached EOF, MovePrevious otherwise. Each of the 17 lines is
    ''' padded to 80 and suffixed like the header lines, and a blank line closes the block.
    ''' </summary>
    Private Sub PrtLins(ByRef RstRslt As ADODB.Recordset, ByRef Prt As Lbprint, ByRef Lins() As String)
        Dim i As Byte

        If RstRslt.EOF Then
            RstRslt.MoveLast()
        Else
            RstRslt.MovePrevious()
        End If
        For i = 0 To 16
            Prt.PutLine(Lins(i) & New String(" ", 80 - Len(Lins(i))) & "0    ", RstRslt.Fields(0).Value & New String(" ", 47 - Len(RstRslt.Fields(0).Value)) & _
                        RstRslt.Fields(0).Value & New String(" ", 10 - Len(RstRslt.Fields(0).Value)) & RstRslt.Fields(2).Value & _
                        New String(" ", 10 - Len(RstRslt.Fields(2).Value)) & New String(" ", 47 - Len(RstRslt.Fields(0).Value & New String(" ", 10 - Len(RstRslt.Fields(0).Value)) & RstRslt.Fields(2).Value & _
                        New String(" ", 10 - Len(RstRslt.Fields(2).Value)))) & RstRslt.Fields(0).Value & New String(" ", 10 - Len(RstRslt.Fields(0).Value)) & RstRslt.Fields(1).Value & New String(" ", 10 - Len(RstRslt.Fields(1).Value)))
        Next
        Prt.PutLine(New String(" ", 80) & "0    ", "")
    End Sub
End Class
