' A form that takes a company code, a project code, an employee code range with a wildcard
' pattern, and a date range, and checks each code against the database when focus leaves its box.
' From these inputs it either opens a report form or writes an XML file and then opens the upload
' dialog. The Leave handlers fill the description labels, clear codes that are not found, and call
' FixAll, which enables the project and employee inputs only while a company code is present. F3
' and the Find buttons open search forms, and Activated reads the chosen code back when KeyPr
' still holds F3. The lookups and both exports share RstRslt, so each query must close it before
' the next one opens it.
Imports ADODB
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Public Class PrtOikOraria

    ''' <summary>
    ''' RstRslt is shared by Ecode_Leave, TaxisCod_CheckStateChanged, both exports and PrtHeader,
    ''' and ADO will not open a recordset that is already open. KeyPr holds the last key code seen
    ''' by KeyDown: 0 after Enter, arrows, F10, Load or PrtEnt; F3 while a search form is open; and
    ''' -1 once Activated has taken the pick.
    ''' </summary>
    Private RstRslt As New Recordset, KeyPr As Short
    ''' <summary>
    ''' Set by CountCtrls in Load and passed to the Lbmodule navigation calls in KeyDown.
    ''' </summary>
    Private FldCnt As Short

    ''' <summary>
    ''' Doubles each single quote so that a typed code can sit inside a quoted SQL literal. For
    ''' example, A'B becomes A''B, which the database reads back as A'B.
    ''' </summary>
    Private Function SqlStr(ByVal Value As String) As String
        Return Replace(Value, "'", "''")
    End Function

    ''' <summary>
    ''' The index is the fourth character of the sender's name, so Cal0 gives 0 and Cal1 gives 1.
    ''' Wdate is read only after the modal calendar dialog has returned.
    ''' </summary>
    Private Sub Cal_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Cal0.Click, Cal1.Click
        Dim Index As Short = CShort(Mid(eventSender.name, 4, 1))
        Lbcalendar.ShowDialog()
        If Index = 0 Then
            Hmer0.Text = Wdate : Hmer0.Focus()
        Else
            Hmer1.Text = Wdate : Hmer1.Focus()
        End If
        ' This moves focus on from the date that was just filled: after the start date to Hmer1,
        ' after the end date to Ccode. It overrides the Focus calls above.
        If Index = 0 Then Hmer1.Focus() Else Ccode.Focus()
    End Sub

    ''' <summary>
    ''' Only the caption changes here. The same check state chooses the XML export in
    ''' Tools_ButtonClick and the EntSel value in PrtEnt.
    ''' </summary>
    Private Sub EpilEnt_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles EpilEnt.CheckStateChanged
        If EpilEnt.CheckState = System.Windows.Forms.CheckState.Unchecked Then _
            EpilEnt.Text = "Απογραφική Αναγγελία" Else EpilEnt.Text = "Αναγγελία Απασχόλησης"
    End Sub

    Private Sub Hmer_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Hmer0.Enter, Hmer1.Enter
        ' Selecting the whole text on entry lets a new date overwrite the old one.
        eventSender.SelectionStart = 0 : eventSender.SelectionLength = eventSender.MaxLength
    End Sub
    Private Sub Hmer_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Hmer0.Leave, Hmer1.Leave
        ' The index is the fifth character of the name (Hmer0 gives 0, Hmer1 gives 1). Text that
        ' FixDate rejects is replaced with an empty string, and an empty box stays empty.
        Dim Index As Short = CShort(Mid(eventSender.name, 5, 1)), imer As String
        If Index = 0 Then
            imer = Trim(Hmer0.Text)
            If imer <> "" And Not FixDate(imer) Then imer = ""
            Hmer0.Text = imer
        Else
            imer = Trim(Hmer1.Text)
            If imer <> "" And Not FixDate(imer) Then imer = ""
            Hmer1.Text = imer
        End If
    End Sub

    Private Sub PrtOikOraria_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Releasing RstRslt makes the IsNothing guard in Ecode_Leave skip lookups for any Leave
        ' event raised while the form closes. Load resets CompSel to False.
        CompSel = True : RstRslt = Nothing
    End Sub
    Private Sub Exodos()
        Me.Close()
    End Sub

    Private Sub Ecode_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ecode.Enter
        Dim Index As Short = Ecode.GetIndex(eventSender)
        ' Only the pattern box, Ecode(2), selects its whole text on entry. The two range boxes
        ' keep their caret.
        If Index = 2 Then
            Ecode(2).SelectionStart = 0 : Ecode(2).SelectionLength = Ecode(2).MaxLength
        End If
    End Sub
    Private Sub Ecode_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ecode.Leave
        Dim Index As Short = Ecode.GetIndex(eventSender)
        ' Guards against a Leave that fires after FormClosing has released the shared recordset.
        If IsNothing(rstRslt) Then Exit Sub
        Select Case Index
            Case 0, 1
                ' Both statements after Then belong to the one-line If, so a cleared code also
                ' clears its label and skips FixAll.
                If Trim(ecode(Index).Text) = "" Then eepon(Index).Text = "" : Exit Sub
                ' Looks up the employee within the current company and shows the surname and name.
                ' A code that is not found is cleared, so it cannot reach the export range.
                rstRslt.Open("Select Eepon,Eonoma From Ergaz Where Ccode='" & SqlStr(Trim(ccode.Text)) & _
                    "' And Ecode='" & SqlStr(Trim(ecode(Index).Text)) & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
                If rstRslt.RecordCount > 0 Then
                    eepon(Index).Text = Trim(rstRslt.Fields(0).Value) & " " & Trim(rstRslt.Fields(1).Value)
                Else
                    ecode(Index).Text = "" : eepon(Index).Text = ""
                End If
                rstRslt.Close()
            ' Pads the pattern with asterisks to ten characters; for example, AB becomes AB
            ' followed by eight asterisks. The exports treat exactly ten asterisks as no pattern
            ' and skip their Like filter.
            Case 2
                Ecode(2).Text = Trim(Ecode(2).Text)
                Ecode(2).Text = Ecode(2).Text & New String("*", 10 - Len(Ecode(2).Text))
        End Select
        FixAll()
    End Sub

    ''' <summary>
    ''' Checks the project within the current company. It shows its description and loads ProjCode
    ''' and ProjPass, which the exports test before they open the upload dialog. An unknown project
    ''' clears both boxes but leaves the previous ProjCode and ProjPass in place.
    ''' </summary>
    Private Sub Pcode_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Pcode.Leave
        Dim rstTmp As New Recordset
        If Trim(Pcode.Text) = "" Then Pper.Text = "" : Exit Sub
        rstTmp.Open("Select Pper,PikaCode,PikaPass From Project Where Ccode='" & SqlStr(Trim(Ccode.Text)) & _
            "' And Pcode='" & SqlStr(Trim(Pcode.Text)) & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
        If rstTmp.RecordCount > 0 Then
            Pper.Text = rstTmp.Fields(0).Value
            ProjCode = rstTmp.Fields(1).Value : ProjPass = rstTmp.Fields(2).Value
        Else
            Pcode.Text = "" : Pper.Text = ""
        End If
        rstTmp.Close() : rstTmp = Nothing
        FixAll()

        ' This lookup has just overwritten ProjCode and ProjPass with the project's values. When
        ' TaxisCod is checked, the company-level values are loaded again on top of them.
        If TaxisCod.CheckState = System.Windows.Forms.CheckState.Checked Then _
            TaxisCod_CheckStateChanged(TaxisCod, New System.EventArgs())

    End Sub

    ''' <summary>
    ''' Checked: the codes come from the company's CompRest row, or are blanked if it has none.
    ''' Unchecked: Pcode_Leave runs again to restore the project's codes. Each handler calls the
    ''' other only in the opposite check state, so they cannot call each other in a loop.
    ''' </summary>
    Private Sub TaxisCod_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TaxisCod.CheckStateChanged

        If TaxisCod.CheckState = System.Windows.Forms.CheckState.Checked Then
            rstRslt.Open("Select PtaxisCode,PtaxisPass From CompRest Where Ccode='" & SqlStr(Trim(Ccode.Text)) & _
                "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
            If rstRslt.RecordCount > 0 Then
                ProjCode = rstRslt.Fields(0).Value : ProjPass = rstRslt.Fields(1).Value
            Else
                ProjCode = "" : ProjPass = ""
            End If
            rstRslt.Close()
        Else
            Pcode_Leave(Pcode, New System.EventArgs())
        End If

    End Sub

    ''' <summary>
    ''' Unknown companies clear the code and the label. A known one calls FixAll, which enables the
    ''' project and employee inputs.
    ''' </summary>
    Private Sub Ccode_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ccode.Leave
        Dim rstTmp As New Recordset
        If Trim(Ccode.Text) = "" Then Cepon0.Text = "" : Exit Sub
        rstTmp.Open("Select Cepon From Company Where Ccode='" & SqlStr(Trim(Ccode.Text)) & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
        If rstTmp.RecordCount > 0 Then
            Cepon0.Text = rstTmp.Fields(0).Value
        Else
            Ccode.Text = "" : Cepon0.Text = ""
        End If
        rstTmp.Close() : rstTmp = Nothing
        FixAll()
    End Sub

    Private Sub Tools_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) _
    Handles Button1.Click, Button2.Click, Button3.Click
        Dim buttIndex As Integer
        Dim toolButton As ToolStripItem = CType(eventSender, ToolStripItem)
        ' The action depends on the button's position in its owner's item list (0 report, 1 XML
        ' export, 2 close). Reordering the toolbar items changes which action each button runs.
        buttIndex = toolButton.Owner.Items.IndexOf(toolButton)

        Select Case buttIndex
            Case 0 : PrtEnt()
            ' Checked runs the per-day export, FixOikXml1; unchecked runs the per-employee totals
            ' export, FixOikXml2.
            Case 1 : If EpilEnt.Checked Then FixOikXml1() Else FixOikXml2()
            Case 2 : Exodos()
        End Select
    End Sub

    Private Sub ForAll_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Clicks on controls whose names start with Find and on Buttons are left out here. Every
        ' other control click brings the form forward.
        If Strings.Left(sender.Name, 4) <> "Find" And Not TypeOf (sender) Is System.Windows.Forms.Button Then _
            Activate()
    End Sub
    Private Sub Frm_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Click
        Activate()
    End Sub
    Private Sub PrtOikOraria_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' Collects the controls in tab order with GetNextControl and hooks ForAll_Click to each
        ' one, so that a click anywhere activates this form.
        Dim Ctr, Form_Ctr As System.Windows.Forms.Control
        Dim ctlist As New List(Of Control)
        Form_Ctr = GetNextControl(Me, True) : ctlist.Add(Form_Ctr)
        While Not Form_Ctr Is Nothing
            Form_Ctr = GetNextControl(Form_Ctr, True)
            If Not Form_Ctr Is Nothing Then
                ctlist.Add(Form_Ctr)
            End If
        End While
        For Each Ctr In ctlist
            AddHandler Ctr.Click, AddressOf ForAll_Click
        Next

        Top = VB6.TwipsToPixelsY(150) : Left = VB6.TwipsToPixelsX(160)

        ' KeyPr 0 makes the first Activated put focus on Ccode.
        KeyPr = 0 : CompSel = False : ScrStr = ""
        ' FldCnt is filled here and later bounds the Enter and arrow-key navigation.
        LoadPrtImages(Me, 4, ImgLst, Tools) : FixColors(Me) : CountCtrls(Me, FldCnt)

        ' Ten asterisks is the value the exports read as no employee pattern.
        Ecode(2).Text = New String("*", 10)
        ' Both dates start equal, so PrtEnt's same-month check passes until the user changes one
        ' of them.
        Hmer0.Text = Format(Sdate, "dd/MM/yyyy") : Hmer1.Text = Format(Sdate, "dd/MM/yyyy")
        ' Both statements after Then are conditional, so the lookup runs only when a preset
        ' company exists.
        If Scomp <> "" Then Ccode.Text = Scomp : Ccode_Leave(Ccode, New System.EventArgs())

        FixAll()
    End Sub

    Private Sub PrtOikOraria_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        ' Modifier flags sit above the 16-bit key code in KeyData, so integer division by &H10000
        ' leaves only them. Shift+Enter, &H1000D, gives 1; a plain key gives 0, and only then are
        ' keys handled.
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        If Shift = 0 Then
            Select Case KeyCode
                Case System.Windows.Forms.Keys.Enter
                    eventArgs.Handled = True
                    ' Enter and Down both move to the next field and Up moves to the previous one,
                    ' by tab index through Lbmodule.
                    Lbmodule.KeyDown(Me, FldCnt, Me.ActiveControl.TabIndex, True) : KeyCode = 0
                Case System.Windows.Forms.Keys.Up
                    eventArgs.Handled = True
                    Lbmodule.KeyUp(Me, FldCnt, Me.ActiveControl.TabIndex, True) : KeyCode = 0
                Case System.Windows.Forms.Keys.Down
                    eventArgs.Handled = True
                    Lbmodule.KeyDown(Me, FldCnt, Me.ActiveControl.TabIndex, True) : KeyCode = 0
                Case Keys.Escape
                    eventArgs.Handled = True : Exodos()
                ' F3 leaves KeyCode unchanged, so KeyPr becomes F3 and Activated reads the pick
                ' when the search form gives focus back.
                Case System.Windows.Forms.Keys.F3
                    eventArgs.Handled = True
                    Select Case Strings.Left(Me.ActiveControl.Name, 5)
                        Case "Ccode"
                            LbCompSrch.MdiParent = Main : LbCompSrch.Show()
                        Case "Pcode"
                            ProSrch.MdiParent = Main : ProSrch.Show()
                        Case "Ecode"
                            ' Both statements depend on the If. The pattern box, index 2, has no
                            ' search form.
                            If Ecode.GetIndex(Me.ActiveControl) <= 1 Then _
                                ErgSrch.MdiParent = Main : ErgSrch.Show()
                    End Select
                Case System.Windows.Forms.Keys.F10
                    eventArgs.Handled = True
                    PrtEnt() : KeyCode = 0
            End Select
        End If
        ' Handled navigation and F10 store 0; other keys store their own code, so Activated
        ' neither reads a pick nor moves focus for them.
        KeyPr = KeyCode
    End Sub

    Private Sub Find_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Find.Click
        ' The fifth character of the name picks the field: 0 company, 1 project, 2 and 3 the two
        ' employee range boxes.
        Dim Index As Short = CShort(Mid(eventSender.name, 5, 1))
        If Index = 0 Then Ccode.Focus()
        If Index = 1 Then Pcode.Focus()
        If Index = 2 Or Index = 3 Then Ecode(Index - 2).Focus()
        ' A KeyEventArgs built from F3 alone carries no modifier bits, so KeyDown takes the Shift
        ' = 0 branch and sets KeyPr to F3 as a real key press would.
        PrtOikOraria_KeyDown(Me, New System.Windows.Forms.KeyEventArgs(Keys.F3))
    End Sub

    Private Sub PrtOikOraria_Activated(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
        If Me.WindowState = FormWindowState.Minimized Then Exit Sub
        ' Gcode holds the search results: a company in slot 0, and in slots 18 and 11 a
        ' 10-character company followed by a 10-character project or employee code.
        If KeyPr = System.Windows.Forms.Keys.F3 Then
            Dim Index As Short
            Select Case Strings.Left(Me.ActiveControl.Name, 5)
                Case "Ccode"
                    If Trim(Gcode(0)) <> "" Then
                        Ccode.Text = Trim(Gcode(0))
                        Ccode_Leave(Ccode, New System.EventArgs())
                    End If
                    Pcode.Focus()
                Case "Pcode"
                    ' A project or employee pick is accepted only if its first ten characters
                    ' match the current company. Characters 11 to 20 hold the code itself.
                    If Trim(Strings.Left(Gcode(18), 10)) = Trim(Ccode.Text) Then
                        Pcode.Text = Trim(Mid(Gcode(18), 11, 10))
                        ' The sender is not used by Pcode_Leave, so passing Ccode has no effect.
                        Pcode_Leave(Ccode, New System.EventArgs())
                        Ecode(0).Focus()
                    End If
                Case "Ecode"
                    Index = Ecode.GetIndex(Me.ActiveControl)
                    If Trim(Strings.Left(Gcode(11), 10)) = Trim(Ccode.Text) Then
                        Ecode(Index).Text = Trim(Mid(Gcode(11), 11, 10))
                        Ecode_Leave(Ecode(Index), New System.EventArgs())
                        If Index = 0 Then Ecode(1).Focus() Else Ecode(2).Focus()
                    End If
            End Select
            KeyPr = -1 ' The pick is taken once, not again at a later activation.
        End If
        ' Reached at the first activation after Load and after any navigation key, which puts
        ' focus back on the company box.
        If KeyPr = 0 Then Ccode.Focus()
    End Sub
    Private Sub FixAll()
        ' Every project and employee input and its Find button depend on a company being set.
        ' Find(0) is never disabled here.
        Pcode.Enabled = Trim(Ccode.Text) <> ""
        Ecode(0).Enabled = Trim(Ccode.Text) <> ""
        Ecode(1).Enabled = Trim(Ccode.Text) <> ""
        Ecode(2).Enabled = Trim(Ccode.Text) <> ""
        Find(1).Enabled = Trim(Ccode.Text) <> ""
        Find(2).Enabled = Trim(Ccode.Text) <> ""
        Find(3).Enabled = Trim(Ccode.Text) <> ""
    End Sub

    Private Sub PrtEnt()
        Dim OriaPrt As New Entypa, ecd1 As String, ecd2 As String, ecd3 As String
        If Trim(Ccode.Text) = "" Or Trim(Pcode.Text) = "" Then Exit Sub
        ' Characters 4 to 10 of a dd/MM/yyyy date are MM/yyyy, so the start and end dates must
        ' fall in the same month and year.
        If Mid(Hmer0.Text, 4, 7) <> Mid(Hmer1.Text, 4, 7) Then ErrMess(39, "", "", 0) : Exit Sub
        KeyPr = 0
        ' Copies are passed to FixOria, so the text boxes keep what the user typed.
        ecd1 = ecode(0).Text : ecd2 = ecode(1).Text : ecd3 = ecode(2).Text
        FixOria(ecd1, ecd2, ecd3, 10)
        If EpilEnt.CheckState = System.Windows.Forms.CheckState.Unchecked Then _
            EntSel = 43 Else EntSel = 143
        EntRst = ecd1 & ecd2 & ecd3
        EntA3 = False : EntRec = Ccode.Text : EntYpo = Pcode.Text
        EntAnt = 1 : EntShow = True : EntPdf = False
        ' The year and month come from the start date only; the same-month check above makes the
        ' end date agree with them.
        EntEtos(0) = Year(Hmer0.Text) : EntApo = Month(Hmer0.Text)
        EntEos = 0 : EntAnal = False : EntChgPg = False
        EntProst(0) = 0 : EntProst(1) = 0

        EntDates(0) = Hmer0.Text : EntDates(1) = Hmer1.Text

        OriaPrt.MdiParent = Main : OriaPrt.Show()
        ScrStr = ""
    End Sub

    ''' <summary>
    ''' Writes one XML entry for each day an employee worked in the range. Rows are grouped by their
    ''' third-from-last field, and each group becomes one Amoe element. Fields are read by position
    ''' from the end of the list: Count-1 Pamoe, -2 Ppar, -3 Jper, -4 Parart, -5 Koinot, -6 Eafm
    ''' down to -14 Pros. Adding or reordering selected columns changes every one of those offsets.
    ''' </summary>
    Private Sub FixOikXml1()
        Dim rstTmp As New Recordset, imerIxo As String
        Dim mis As Byte, Date1 As Double, Date2 As DateTime, Dats(3, 1) As DateTime
        Dim Embl As Boolean, Ecd(2) As String, AxiaOik As Integer

        If Trim(Ccode.Text) = "" Or Trim(Pcode.Text) = "" Then Exit Sub

        On Error GoTo FoErr1

        ' For example, company 12 and project 7 produce C:\12-7.xml in the drive root.
        FlExtName = "C:\" & Trim(Ccode.Text) & "-" & Trim(Pcode.Text) _
                & ".xml"

        If Not GetFile(Trim(Ccode.Text), Trim(Pcode.Text)) Then Exit Sub
        ' File number 1 is fixed, and PrtHeader writes to it too, so it must be open before any
        ' header is printed.
        FileOpen(1, FlExtName, OpenMode.Output, OpenAccess.Write, OpenShare.LockWrite)

        ecd(0) = ecode(0).Text : ecd(1) = ecode(1).Text : ecd(2) = ecode(2).Text
        FixOria(ecd(0), ecd(1), ecd(2), 10)

        ' Rows for the start date's year and month with Oapod = 0, with the employee code inside
        ' the typed range and matching the pattern unless it is ten asterisks. Ordering by
        ' Oik.Jcode keeps rows of the same group next to each other for the grouping loops below.
        RstRslt.Open("Select Xhmer,Xores1,Xores2,Odiast1,Odiast2,Odiast3,Odiast4,Oik.Ecode," & _
            "(Select Top 1 Dpros From ErgDates Where ErgDates.Ccode=Oik.Ccode And ErgDates.Ecode=Oik.Ecode Order By Dpros Desc) As Pros" & _
            ",EaaAlod,EidCode,EonomPat,Eepon,Eonoma,Earimhtr,Eamk,Eafm," & _
            "(Select Top 1 KoinCode From Ypo Where Ypo.Ypar=Project.Ppar) As Koinot," & _
            "(Select Top 1 SepeCode From Ypo Where Ypo.Ypar=Project.Ppar) As Parart,Jper,Ppar,Pamoe From (((Oik Inner Join Project On Oik.Ccode=Project.Ccode And Oik.Pcode=Project.Pcode) " & _
            "Inner Join Jobs On Oik.Jcode=Jobs.Jcode) Inner Join Ergaz On Ergaz.Ccode=Oik.Ccode And Ergaz.Ecode=Oik.Ecode) Inner Join ErgRest On ErgRest.Ccode=Oik.Ccode And ErgRest.Ecode=Oik.Ecode Where Oik.Ccode='" & SqlStr(Ccode.Text) & "' And Oik.Pcode='" & SqlStr(Pcode.Text) & _
            "' And Oetos=" & Mid(Hmer0.Text, 7, 4) & " And Omonth=" & _
            Val(Mid(Hmer0.Text, 4, 2)) & " And Oapod=0" & _
            " And Oik.Ecode>='" & SqlStr(ecd(0)) & "' And Oik.Ecode<='" & SqlStr(ecd(1)) & "'" & _
            IIf(ecd(2) <> New String("*", 10), " And Oik.Ecode Like '" & SqlStr(ecd(2)) & "' ", "") & _
            "Order By Oik.Jcode", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
        ' When no rows match, the file has already been created by FileOpen and is left empty.
        If RstRslt.RecordCount > 0 Then
            PrintLine(1, Chr(239) & Chr(187) & Chr(191) & "<?xml version=""1.0"" encoding=""utf-8""?>")
            PrintLine(1, "<Amoes xmlns:xsi=""http://www.w3.org/2001/XMLSchema-instance"" xmlns:xsd=""http://www.w3.org/2001/XMLSchema"" xmlns=""http://www.yeka.gr/Amoe"">")
            ' imerIxo holds the current group's key. Embl records whether that group's header has
            ' been written, so a group with no matching day writes no Amoe element.
            imerIxo = RstRslt.Fields(RstRslt.Fields.Count - 3).Value : Embl = False
            Do
                Do
                    ' Each of Odiast1 to Odiast4 holds a period as ddMMyyyy start followed by
                    ' ddMMyyyy end, 16 characters in all. A blank one leaves both bounds at
                    ' FromOADate(0), which is earlier than any report date, so the period matches
                    ' no day.
                    For mis = 0 To 3
                        Dats(mis, 0) = DateTime.FromOADate(0) : Dats(mis, 1) = DateTime.FromOADate(0)
                        If Trim(RstRslt.Fields(mis + 3).Value) <> "" Then
                            Dats(mis, 0) = CDate(Mid(RstRslt.Fields(mis + 3).Value, 1, 2) & "/" & _
                                Mid(RstRslt.Fields(mis + 3).Value, 3, 2) & "/" & _
                                Mid(RstRslt.Fields(mis + 3).Value, 5, 4))
                            Dats(mis, 1) = CDate(Mid(RstRslt.Fields(mis + 3).Value, 9, 2) & "/" & _
                                Mid(RstRslt.Fields(mis + 3).Value, 11, 2) & "/" & _
                                Mid(RstRslt.Fields(mis + 3).Value, 13, 4))
                        End If
                    Next

                    ' Steps one day at a time from the start date to the end date. A day is
                    ' written when it falls inside any of the four periods and the character of
                    ' Xhmer at that day-of-month is 1. Day 5, for example, checks the fifth
                    ' character.
                    For Date1 = CDate(Hmer0.Text).ToOADate To CDate(Hmer1.Text).ToOADate
                        Date2 = DateTime.FromOADate(Date1)
                        If ((Date2 >= Dats(0, 0) And Date2 <= Dats(0, 1)) Or _
                            (Date2 >= Dats(1, 0) And Date2 <= Dats(1, 1)) Or _
                            (Date2 >= Dats(2, 0) And Date2 <= Dats(2, 1)) Or _
                            (Date2 >= Dats(3, 0) And Date2 <= Dats(3, 1))) And _
                            Mid(RstRslt.Fields(0).Value, Date2.Day, 1) = "1" Then
                            If Not Embl Then PrtHeader() : Embl = True

                            PrintLine(1, "<AmoeErgazomenosDate>")
                            PrintLine(1, "<f_afm>" & Trim(RstRslt.Fields(RstRslt.Fields.Count - 6).Value) & "</f_afm>")
                            PrintLine(1, "<f_amka>" & Trim(RstRslt.Fields(RstRslt.Fields.Count - 7).Value) & "</f_amka>")
                            PrintLine(1, "<f_ama>" & Trim(Strings.Left(RstRslt.Fields(RstRslt.Fields.Count - 8).Value, 10)) & "</f_ama>")
                            PrintLine(1, "<f_eponymo>" & ConvStrUtf(RstRslt.Fields(RstRslt.Fields.Count - 10).Value) & "</f_eponymo>")
                            PrintLine(1, "<f_onoma>" & ConvStrUtf(RstRslt.Fields(RstRslt.Fields.Count - 9).Value) & "</f_onoma>")
                            PrintLine(1, "<f_onoma_patera>" & ConvStrUtf(RstRslt.Fields(RstRslt.Fields.Count - 11).Value) & "</f_onoma_patera>")
                            PrintLine(1, "<f_date>" & Format(Date2, "dd/MM/yyyy") & "</f_date>")
                            ' Xores1 and Xores2 store five characters per day of the month. Day 5
                            ' reads characters 21 to 25, since (5 - 1) * 5 + 1 = 21.
                            PrintLine(1, "<f_from>" & Mid(RstRslt.Fields(1).Value, (Date2.Day - 1) * 5 + 1, 5) & "</f_from>")
                            PrintLine(1, "<f_to>" & Mid(RstRslt.Fields(2).Value, (Date2.Day - 1) * 5 + 1, 5) & "</f_to>")
                            PrintLine(1, "<f_cancellation>0</f_cancellation>")
                            PrintLine(1, "<f_step>" & Trim(RstRslt.Fields(RstRslt.Fields.Count - 12).Value) & "</f_step>")
                            PrintLine(1, "<f_ar_adeias>" & Trim(RstRslt.Fields(RstRslt.Fields.Count - 13).Value) & "</f_ar_adeias>")
                            ' Pros is stored as yyyyMMdd and is rearranged to dd/MM/yyyy.
                            PrintLine(1, "<f_hire_date>" & Mid(RstRslt.Fields(RstRslt.Fields.Count - 14).Value, 7, 2) & "/" & _
                                Mid(RstRslt.Fields(RstRslt.Fields.Count - 14).Value, 5, 2) & "/" & _
                                Mid(RstRslt.Fields(RstRslt.Fields.Count - 14).Value, 1, 4) & "</f_hire_date>")

                            ' Field 7 is Oik.Ecode. The employee's full Ergaz row is fetched for
                            ' every written day, and GetApodoxes uses it to fill AxiaOik.
                            rstTmp.Open("Select * From Ergaz Where Ccode='" & SqlStr(Ccode.Text) & "'" & _
                                " And Ecode='" & RstRslt.Fields(7).Value & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
                            If rstTmp.RecordCount > 0 Then
                                GetApodoxes(rstTmp, CShort(Val(Mid(Hmer0.Text, 7, 4))), 0, _
                                    CByte(Val(Mid(Hmer0.Text, 4, 2))), 0, rstTmp.Fields(58).Value, "", "", 0, 0, 0, "", "", AxiaOik)
                                ' AxiaOik is in hundredths, so 12345 is written as 123.45. If no
                                ' Ergaz row is found, the element is left out.
                                PrintLine(1, "<f_apodoxes>" & Format(AxiaOik / 100, "##0.00") & "</f_apodoxes>")
                            End If
                            PrintLine(1, "<f_notes></f_notes>")
                            rstTmp.Close()

                            PrintLine(1, "</AmoeErgazomenosDate>")
                        End If
                    Next

                    ' The day loop ends at end of data or when the group key changes. The cursor
                    ' is then left on the next group's first row.
                    RstRslt.MoveNext()
                    If RstRslt.EOF Then Exit Do
                    If imerIxo <> RstRslt.Fields(RstRslt.Fields.Count - 3).Value Then Exit Do
                Loop

                If Not RstRslt.EOF Then imerIxo = RstRslt.Fields(RstRslt.Fields.Count - 3).Value
                ' Closes the Ergazomenoi and Amoe elements that PrtHeader opened, but only if this
                ' group wrote a header.
                If Embl Then PrintLine(1, "</Ergazomenoi>") : PrintLine(1, "</Amoe>")
                Embl = False
            Loop Until RstRslt.EOF
            PrintLine(1, "</Amoes>")
        Else
            ErrMess(18, "", "", 0) : RstRslt.Close() : FileClose(1) : Exit Sub
        End If
        RstRslt.Close()
        FileClose(1)


        ' The upload dialog needs both codes. This check runs only when records were written.
        If Trim(ProjCode) <> "" And Trim(ProjPass) <> "" _
            Then InterOikodom.ShowDialog() Else ErrMess(81, "", "", 0)

        ' Keeps the normal path from falling into the error handler below.
        Exit Sub
FoErr1:
        MsgBox(Err.Description, MsgBoxStyle.Critical)
        FileClose(1)
        ' The error may come before or after Open, so the State bit is tested before Close.
        If (RstRslt.State And ObjectStateEnum.adStateOpen) <> 0 Then RstRslt.Close()
        On Error GoTo 0
    End Sub
    ''' <summary>
    ''' Writes the opening of an Amoe element from the current row of RstRslt. It relies on
    ''' FixOikXml1 to call it at the first matching day of a group, with file 1 open, and to close
    ''' the Ergazomenoi and Amoe elements it opens. The Koinot subquery can return Null when Ypo has
    ''' no match, and the element is then left out.
    ''' </summary>
    Private Sub PrtHeader()
        PrintLine(1, "<Amoe xmlns=""""" & ">")
        PrintLine(1, "<f_aa_pararthmatos>" & Trim(RstRslt.Fields(RstRslt.Fields.Count - 2).Value) & "</f_aa_pararthmatos>")
        PrintLine(1, "<f_amoe>" & Trim(RstRslt.Fields(RstRslt.Fields.Count - 1).Value) & "</f_amoe>")
        PrintLine(1, "<f_rel_protocol></f_rel_protocol>")
        PrintLine(1, "<f_rel_date></f_rel_date>")
        PrintLine(1, "<f_date_from>" & Hmer0.Text & "</f_date_from>")
        PrintLine(1, "<f_date_to>" & Hmer1.Text & "</f_date_to>")
        PrintLine(1, "<f_phase>" & ConvStrUtf(RstRslt.Fields(RstRslt.Fields.Count - 3).Value) & "</f_phase>")
        PrintLine(1, "<f_ypiresia_sepe>" & Trim(RstRslt.Fields(RstRslt.Fields.Count - 4).Value) & "</f_ypiresia_sepe>")
        If Not IsDBNull(RstRslt.Fields(RstRslt.Fields.Count - 5).Value) Then _
            PrintLine(1, "<f_kallikratis_pararthmatos>" & ConvStrUtf(RstRslt.Fields(RstRslt.Fields.Count - 5).Value) & "</f_kallikratis_pararthmatos>")
        PrintLine(1, "<f_comments></f_comments>")
        PrintLine(1, "<Ergazomenoi>")
    End Sub


    ''' <summary>
    ''' Writes one XML entry per employee with the month's totals. Rows are ordered by Oik.Ecode,
    ''' the third-from-last field here, so each employee's rows are adjacent and are summed
    ''' together. The inner employee loop exits only at end of data, so the outer loop runs once and
    ''' a single Amoe element, with header values from the first row, holds every employee.
    ''' </summary>
    Private Sub FixOikXml2()
        Dim imer As String, dpg As Short, axDay As Short, pros As Integer
        Dim Ecd(2) As String

        If Trim(Ccode.Text) = "" Or Trim(Pcode.Text) = "" Then Exit Sub

        On Error GoTo FoErr2

        FlExtName = "C:\" & Trim(Ccode.Text) & "-" & Trim(Pcode.Text) & ".xml"
        If Not GetFile(Trim(Ccode.Text), Trim(Pcode.Text)) Then Exit Sub
        FileOpen(1, FlExtName, OpenMode.Output, OpenAccess.Write, OpenShare.LockWrite)

        Ecd(0) = ecode(0).Text : Ecd(1) = ecode(1).Text : Ecd(2) = ecode(2).Text : FixOria(Ecd(0), Ecd(1), Ecd(2), 10)
        RstRslt.Open("Select Odays,Omisthos,Oaxia01,Oaxia02,Oaxia03,Oaxia04,Oaxia05,Oaxia06,Oaxia07,Oaxia08,Oaxia3,OepidAxia1,OepidAxia2," & _
            "Osposo101,Osposo102,Osposo103,Osposo104,Osposo105,Osposo106,Osposo107,Osposo108,Osposo109,Osposo110," & _
            "Osposo111,Osposo112,Osposo113,Osposo114,Osposo115,Osposo116,Osposo117,Osposo118,Osposo119,Osposo120," & _
            "Osposo121,Osposo122,Osposo123,Osposo124,Osposo125,Osposo126,Osposo127,Osposo128,Osposo129,Osposo130," & _
            "Osposo201,Osposo202,Osposo203,Osposo204,Osposo205,Osposo206,Osposo207,Osposo208,Osposo209,Osposo210," & _
            "Osposo211,Osposo212,Osposo213,Osposo214,Osposo215,Osposo216,Osposo217,Osposo218,Osposo219,Osposo220," & _
            "Osposo221,Osposo222,Osposo223,Osposo224,Osposo225,Osposo226,Osposo227,Osposo228,Osposo229,Osposo230," & _
            "(Select Top 1 Dpros From ErgDates Where ErgDates.Ccode=Oik.Ccode And ErgDates.Ecode=Oik.Ecode Order By Dpros Desc) As Pros" & _
            ",EaaAlod,EidCode,EonomPat,Eepon,Eonoma,Earimhtr,Eamk,Eafm," & _
            "(Select Top 1 KoinCode From Ypo Where Ypo.Ypar=Project.Ppar) As Koinot," & _
            "(Select Top 1 SepeCode From Ypo Where Ypo.Ypar=Project.Ppar) As Parart,Oik.Ecode,Ppar,Pamoe " & _
            "From (((Oik Inner Join Project On Oik.Ccode=Project.Ccode And Oik.Pcode=Project.Pcode) " & _
            "Inner Join Jobs On Oik.Jcode=Jobs.Jcode) Inner Join Ergaz On Ergaz.Ccode=Oik.Ccode And Ergaz.Ecode=Oik.Ecode) Inner Join ErgRest On ErgRest.Ccode=Oik.Ccode And ErgRest.Ecode=Oik.Ecode Where Oik.Ccode='" & SqlStr(Ccode.Text) & "' And Oik.Pcode='" & SqlStr(Pcode.Text) & _
            "' And Oetos=" & Mid(Hmer0.Text, 7, 4) & " And Omonth=" & _
            Val(Mid(Hmer0.Text, 4, 2)) & " And Oapod=0 " & _
            " And Oik.Ecode>='" & SqlStr(Ecd(0)) & "' And Oik.Ecode<='" & SqlStr(Ecd(1)) & "'" & _
            IIf(Ecd(2) <> New String("*", 10), " And Oik.Ecode Like '" & SqlStr(Ecd(2)) & "' ", "") & _
            "Order By Oik.Ecode", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
        If RstRslt.RecordCount > 0 Then
            ' axDay totals Odays and pros totals fields 1 to 72 (Omisthos through Osposo230) for
            ' one employee. Both are reset after the employee is written.
            axDay = 0 : pros = 0
            PrintLine(1, Chr(239) & Chr(187) & Chr(191) & "<?xml version=""1.0"" encoding=""utf-8""?>")
            PrintLine(1, "<Amoes xmlns:xsi=""http://www.w3.org/2001/XMLSchema-instance"" xmlns:xsd=""http://www.w3.org/2001/XMLSchema"" xmlns=""http://www.yeka.gr/Amoe"">")
            Do
                PrintLine(1, "<Amoe xmlns=""""" & ">")
                PrintLine(1, "<f_aa_pararthmatos>" & Trim(RstRslt.Fields(RstRslt.Fields.Count - 2).Value) & "</f_aa_pararthmatos>")
                PrintLine(1, "<f_amoe>" & Trim(RstRslt.Fields(RstRslt.Fields.Count - 1).Value) & "</f_amoe>")
                PrintLine(1, "<f_rel_protocol></f_rel_protocol>")
                PrintLine(1, "<f_rel_date></f_rel_date>")
                PrintLine(1, "<f_date_from>" & Hmer0.Text & "</f_date_from>")
                PrintLine(1, "<f_date_to>" & Hmer1.Text & "</f_date_to>")
                PrintLine(1, "<f_phase> </f_phase>")
                PrintLine(1, "<f_ypiresia_sepe>" & Trim(RstRslt.Fields(RstRslt.Fields.Count - 4).Value) & "</f_ypiresia_sepe>")
                PrintLine(1, "<f_year>" & Mid(Hmer0.Text, 7, 4) & "</f_year>")
                PrintLine(1, "<f_month>" & Val(Mid(Hmer0.Text, 4, 2)) & "</f_month>")
                If Not IsDBNull(RstRslt.Fields(RstRslt.Fields.Count - 5).Value) Then _
                 PrintLine(1, "<f_kallikratis_pararthmatos>" & ConvStrUtf(RstRslt.Fields(RstRslt.Fields.Count - 5).Value) & "</f_kallikratis_pararthmatos>")
                PrintLine(1, "<f_comments></f_comments>")
                PrintLine(1, "<Ergazomenoi>")
                Do
                    imer = RstRslt.Fields(RstRslt.Fields.Count - 3).Value
                    Do
                        ' Trace for employee A with rows r1 and r2 and employee B with r3: r1 and
                        ' r2 are added, MoveNext reaches r3 with a different code, the loop ends,
                        ' and the step back lands on r2.
                        axDay += RstRslt.Fields(0).Value
                        For dpg = 1 To 72
                            pros += RstRslt.Fields(dpg).Value
                        Next
                        RstRslt.MoveNext()
                        If RstRslt.EOF Then Exit Do
                    Loop While imer = RstRslt.Fields(RstRslt.Fields.Count - 3).Value
                    ' The inner loop leaves the cursor on the next employee's first row, or at
                    ' EOF. Stepping back puts it on this employee's last row so the personal
                    ' fields below belong to them. MovePrevious and RecordCount need the keyset
                    ' cursor passed to Open, not a forward-only one.
                    If RstRslt.EOF Then RstRslt.MoveLast() Else RstRslt.MovePrevious()

                    PrintLine(1, "<AmoeErgazomenosDate>")
                    PrintLine(1, "<f_afm>" & Trim(RstRslt.Fields(RstRslt.Fields.Count - 6).Value) & "</f_afm>")
                    PrintLine(1, "<f_amka>" & Trim(RstRslt.Fields(RstRslt.Fields.Count - 7).Value) & "</f_amka>")
                    PrintLine(1, "<f_ama>" & Trim(Strings.Left(RstRslt.Fields(RstRslt.Fields.Count - 8).Value, 10)) & "</f_ama>")
                    PrintLine(1, "<f_eponymo>" & ConvStrUtf(RstRslt.Fields(RstRslt.Fields.Count - 10).Value) & "</f_eponymo>")
                    PrintLine(1, "<f_onoma>" & ConvStrUtf(RstRslt.Fields(RstRslt.Fields.Count - 9).Value) & "</f_onoma>")
                    PrintLine(1, "<f_onoma_patera>" & ConvStrUtf(RstRslt.Fields(RstRslt.Fields.Count - 11).Value) & "</f_onoma_patera>")
                    ' The total comes from the running sum; the personal fields are read from this
                    ' employee's last row.
                    PrintLine(1, "<f_days_worked>" & axDay & "</f_days_worked>")
                    PrintLine(1, "<f_step>" & Trim(RstRslt.Fields(RstRslt.Fields.Count - 12).Value) & "</f_step>")
                    PrintLine(1, "<f_ar_adeias>" & Trim(RstRslt.Fields(RstRslt.Fields.Count - 13).Value) & "</f_ar_adeias>")
                    PrintLine(1, "<f_hire_date>" & Mid(RstRslt.Fields(RstRslt.Fields.Count - 14).Value, 7, 2) & "/" & _
                        Mid(RstRslt.Fields(RstRslt.Fields.Count - 14).Value, 5, 2) & "/" & _
                        Mid(RstRslt.Fields(RstRslt.Fields.Count - 14).Value, 1, 4) & "</f_hire_date>")
                    ' pros is in hundredths, so 250000 is written as 2500.00.
                    PrintLine(1, "<f_apodoxes>" & Format(pros / 100, "##0.00") & "</f_apodoxes>")
                    PrintLine(1, "<f_notes></f_notes>")
                    PrintLine(1, "</AmoeErgazomenosDate>")

                    axDay = 0 : pros = 0
                    ' Moves from this employee's last row to the next employee's first row, or to
                    ' end of data.
                    RstRslt.MoveNext()
                    If RstRslt.EOF Then Exit Do
                Loop
                PrintLine(1, "</Ergazomenoi>")
                PrintLine(1, "</Amoe>")
            Loop Until RstRslt.EOF
            PrintLine(1, "</Amoes>")
        Else
            ErrMess(18, "", "", 0) : RstRslt.Close() : FileClose(1) : Exit Sub
        End If
        RstRslt.Close()
        FileClose(1)

        ' The same two-code check as in FixOikXml1, reached only after records were written.
        If Trim(ProjCode) <> "" And Trim(ProjPass) <> "" _
            Then InterOikodom.ShowDialog() Else ErrMess(81, "", "", 0)

        Exit Sub
FoErr2:
        MsgBox(Err.Description, MsgBoxStyle.Critical)
        FileClose(1)
        ' As in FixOikXml1, the recordset is closed only if its State shows it open.
        If (RstRslt.State And ObjectStateEnum.adStateOpen) <> 0 Then RstRslt.Close()
        On Error GoTo 0
    End Sub
End Class
