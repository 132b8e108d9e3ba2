Option Strict Off
Option Explicit On
Imports ADODB
Imports VB = Microsoft.VisualBasic
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

''' <summary>
''' Parameter screen for the tax forms of the Εκτυπώσεις › Έντυπα/Βεβαιώσεις menu. ProgramMenu sets
''' EntSel before Show: 0 (years up to 2018) or 5 (from 2019) for the provisional return's first
''' page, 6 for the withheld-tax print, 7 for the withheld-tax file, 1 for the final return's first
''' page, 3 for the tax of dismissed employees, 4 for earnings certificates and 35 for stamp duty.
''' The forms are drawn by Entypa; the withheld-tax print and file come from LbEktyp.CalcProsMonth.
''' </summary>
Partial Public Class PrtEntypa
    Inherits System.Windows.Forms.Form
    Dim RstRslt As New Recordset
    Dim Keypr As Short
    Dim FldCnt As Short
    ' EntSel as the menu set it. The Entypa runs below overwrite Lbprog.EntSel (5 becomes 0).
    Dim Psel As Byte

    Private Sub Epilbut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Epilbut.Click
        Dim XLeft, XTop As Short
        Dim ScrList As String = ""
        RstRslt.Open("Select Cepon From Company Order By Cepon", MisCon, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockReadOnly)
        If RstRslt.RecordCount > 0 Then
            RstRslt.MoveFirst()
            Do
                ScrList = ScrList & Trim(RstRslt.Fields(0).Value) & "|"
                RstRslt.MoveNext()
            Loop Until RstRslt.EOF
        End If
        RstRslt.Close()
        If ScrList <> "" Then
            Lbscroll.MdiParent = Main
            Lbscroll.Show()
            ' Centres the picker in the main window's client area.
            XLeft = (MainClWid - Lbscroll.Width) / 2
            XTop = (MainClHei - Lbscroll.Height) / 2
            Lbscroll.InitScroll(XLeft, XTop, "Επιλογή Εταιρειών", ScrList, True)
        End If
        Keypr = System.Windows.Forms.Keys.F4
    End Sub

    Private Sub Ccode_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ccode.Enter
        Dim Index As Short = Ccode.GetIndex(eventSender)
        If Index = 2 Then
            Ccode(2).SelectionStart = 0
            Ccode(2).SelectionLength = Ccode(2).MaxLength
        End If
    End Sub

    Private Sub Ccode_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ccode.Leave
        ' FormClosing sets RstRslt to Nothing, and a Leave while closing must not open it.
        If IsNothing(RstRslt) Then Exit Sub
        Dim Index As Short = Ccode.GetIndex(eventSender)
        Select Case Index
            Case 0, 1
                If Trim(Ccode(Index).Text) = "" Then
                    Cepon(Index).Text = ""
                Else
                    Dim Cmd As New ADODB.Command
                    Cmd.ActiveConnection = MisCon
                    Cmd.CommandText = "Select Cepon From Company Where Ccode=?"
                    Cmd.Parameters.Append(Cmd.CreateParameter("Ccode", DataTypeEnum.adVarWChar, ParameterDirectionEnum.adParamInput, 255, Trim(Ccode(Index).Text)))
                    RstRslt.Open(Cmd, , CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
                    If RstRslt.RecordCount > 0 Then
                        Cepon(Index).Text = RstRslt.Fields(0).Value
                    Else
                        ' An unknown code is cleared together with its name.
                        Ccode(Index).Text = ""
                        Cepon(Index).Text = ""
                    End If
                    RstRslt.Close()
                End If
            Case 2
                ' The mask is always 10 characters, filled with "*".
                Ccode(2).Text = Trim(Ccode(2).Text)
                Ccode(2).Text = Ccode(2).Text & StrDup(10 - Len(Ccode(2).Text), "*")
        End Select
    End Sub

    Private Sub PrtEntypa_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        CompSel = True
        RstRslt = Nothing
    End Sub

    Private Sub Exodos()
        Me.Close()
    End Sub

    Private Sub Find_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Find.Click
        ' The digit at the end of the name ("Find0", "Find1") gives the matching code field.
        Dim Index As Short = CShort(Mid(eventSender.name, 5, 1))
        Ccode(Index).Focus()
        PrtEntypa_KeyDown(Me, New System.Windows.Forms.KeyEventArgs(System.Windows.Forms.Keys.F3))
    End Sub

    Private Sub PrtEntypa_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
        If Me.WindowState = System.Windows.Forms.FormWindowState.Minimized Then Exit Sub
        ' After an F3 search the code picked in Gcode(0) is copied into the active code field.
        If Keypr = System.Windows.Forms.Keys.F3 Then
            If VB.Left(ActiveControl.Name, 5) = "Ccode" Then
                Dim Index As Short = Ccode.GetIndex(Me.ActiveControl)
                If Trim(Gcode(0)) <> "" Then
                    Ccode(Index).Text = Trim(Gcode(0))
                    Ccode_Leave(Ccode(Index), New System.EventArgs())
                End If
                If Index = 0 Then
                    Ccode(1).Focus()
                Else
                    Ccode(2).Focus()
                End If
            End If
            Keypr = -1 ' The pick is taken once, not again at a later activation.
        End If
        If Keypr = 0 Then Ccode(0).Focus()
    End Sub

    Private Sub ForAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If VB.Left(sender.Name, 4) <> "Find" And Not TypeOf sender Is System.Windows.Forms.Button Then Me.Activate()
    End Sub

    Private Sub Frm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Click
        Me.Activate()
    End Sub

    Private Sub PrtEntypa_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim AllControls As New List(Of System.Windows.Forms.Control)
        Dim tmp As System.Windows.Forms.Control = Me.GetNextControl(Me, True)
        AllControls.Add(tmp)
        Do While Not tmp Is Nothing
            tmp = Me.GetNextControl(tmp, True)
            If Not tmp Is Nothing Then AllControls.Add(tmp)
        Loop
        For Each i As System.Windows.Forms.Control In AllControls
            AddHandler i.Click, AddressOf ForAll_Click
        Next

        Me.Top = VB6.TwipsToPixelsY(150)
        Me.Left = VB6.TwipsToPixelsX(160)
        Keypr = 0
        CompSel = False
        Psel = EntSel
        Select Case Psel
            Case 0, 5
                Me.Text = "Προσωρινή Δήλωση ΦΜΥ - Πρώτη Σελίδα"
            Case 6
                Me.Text = "Εκτύπωση Παρακρατούμενων Φόρων"
            Case 7
                Me.Text = "Αρχείο Παρακρατούμενων Φόρων"
            Case 1
                Me.Text = "Οριστική Δήλωση Φόρου - Πρώτη Σελίδα"
            Case 3
                Me.Text = "Απόδοση Φόρου Απολυομένων"
            Case 4
                Me.Text = "Βεβαιώσεις Αποδοχών"
            Case 35
                Me.Text = "Απόδοση Τελών Χαρτοσήμου"
        End Select
        ' Screen, printer, file, electronic submission, exit. The withheld-tax file (7) offers the
        ' file and submission buttons; every other choice offers screen and printer.
        LoadPrtImages(Me, 5, ImgLst, Tools)
        Tools.Items(0).Visible = Psel <> 7
        Tools.Items(1).Visible = Psel <> 7
        Tools.Items(2).Visible = Psel = 7
        Tools.Items(3).Visible = Psel = 7
        FixColors(Me)
        CountCtrls(Me, FldCnt)
        Ccode(2).Text = StrDup(Ccode(2).MaxLength, "*")
        Etos.Text = VB.Year(Sdate)
        Mon.Text = VB.Month(Sdate)
        ' The final return and the certificates cover the whole year, so they take no month.
        Mon.Visible = Psel <> 1 And Psel <> 4
        ' Entypa reads the builders' flag for forms 0, 1 and 4; CalcProsMonth reads both flags.
        Oikodom.Visible = Psel <> 3 And Psel <> 35
        Nayt.Visible = Psel = 0 Or Psel = 5 Or Psel = 6 Or Psel = 7
        ' A preselected company becomes both ends of the range.
        If Scomp <> "" Then
            Ccode(0).Text = Scomp
            Ccode_Leave(Ccode(0), New System.EventArgs())
            Ccode(1).Text = Scomp
            Ccode_Leave(Ccode(1), New System.EventArgs())
        End If
        ScrStr = ""
    End Sub

    Private Sub PrtEntypa_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        If Shift = 0 Then
            Select Case KeyCode
                Case System.Windows.Forms.Keys.Enter, System.Windows.Forms.Keys.Down
                    eventArgs.Handled = True
                    Lbmodule.KeyDown(Me, FldCnt, Me.ActiveControl.TabIndex, True)
                    KeyCode = 0
                Case System.Windows.Forms.Keys.Up
                    eventArgs.Handled = True
                    Lbmodule.KeyUp(Me, FldCnt, Me.ActiveControl.TabIndex, True)
                    KeyCode = 0
                Case System.Windows.Forms.Keys.Escape
                    eventArgs.Handled = True
                    Exodos()
                Case System.Windows.Forms.Keys.F3
                    eventArgs.Handled = True
                    If VB.Left(Me.ActiveControl.Name, 5) = "Ccode" Then
                        If Ccode.GetIndex(Me.ActiveControl) <= 1 Then
                            LbCompSrch.MdiParent = Main
                            LbCompSrch.Show()
                        End If
                    End If
                Case System.Windows.Forms.Keys.F6
                    eventArgs.Handled = True
                    Epilbut_Click(Epilbut, New System.EventArgs())
                Case System.Windows.Forms.Keys.F10
                    eventArgs.Handled = True
                    ' F10 runs the first visible button: the screen, or the file for choice 7.
                    PrtData(IIf(Psel = 7, 2, 0))
                    KeyCode = 0
            End Select
        End If
        ' Activated reads this: 114 (F3) means a search just ran, 0 puts focus on the first field.
        Keypr = KeyCode
    End Sub

    ''' <summary>
    ''' Returns the chosen companies, each code padded to 10 characters, the layout Entypa reads
    ''' from EntRec. With a selection from Epilbut (ScrStr, in Cepon order) the range is ignored.
    ''' </summary>
    Private Function CompList() As String
        Dim Comps As String = ""
        Dim i As Integer
        If ScrStr <> "" Then
            RstRslt.Open("Select Ccode From Company Order By Cepon", MisCon, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockReadOnly)
            If RstRslt.RecordCount > 0 Then
                RstRslt.MoveFirst()
                i = 1
                Do
                    If Mid(ScrStr, i, 1) = "1" Then Comps = Comps & RstRslt.Fields(0).Value & StrDup(10 - Len(RstRslt.Fields(0).Value), " ")
                    RstRslt.MoveNext()
                    i = i + 1
                Loop Until RstRslt.EOF
            End If
            RstRslt.Close()
        Else
            Dim Cmd As New ADODB.Command
            Cmd.ActiveConnection = MisCon
            Cmd.CommandText = "Select Ccode From Company Where 1=1"
            ' Blank ends leave the range open on that side.
            If Trim(Ccode(0).Text) <> "" Then
                Cmd.CommandText = Cmd.CommandText & " And Ccode>=?"
                Cmd.Parameters.Append(Cmd.CreateParameter("Apo", DataTypeEnum.adVarWChar, ParameterDirectionEnum.adParamInput, 255, Trim(Ccode(0).Text)))
            End If
            If Trim(Ccode(1).Text) <> "" Then
                Cmd.CommandText = Cmd.CommandText & " And Ccode<=?"
                Cmd.Parameters.Append(Cmd.CreateParameter("Eos", DataTypeEnum.adVarWChar, ParameterDirectionEnum.adParamInput, 255, Trim(Ccode(1).Text)))
            End If
            ' A mask of stars only adds no filter; otherwise "*" becomes the Like wildcard.
            If Trim(Ccode(2).Text) <> "" And Trim(Ccode(2).Text) <> StrDup(10, "*") Then
                Cmd.CommandText = Cmd.CommandText & " And Ccode Like ?"
                Cmd.Parameters.Append(Cmd.CreateParameter("Msk", DataTypeEnum.adVarWChar, ParameterDirectionEnum.adParamInput, 255, Replace(Trim(Ccode(2).Text), "*", "%")))
            End If
            Cmd.CommandText = Cmd.CommandText & " Order By Ccode"
            RstRslt.Open(Cmd, , CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockReadOnly)
            If RstRslt.RecordCount > 0 Then
                RstRslt.MoveFirst()
                Do
                    Comps = Comps & RstRslt.Fields(0).Value & StrDup(10 - Len(RstRslt.Fields(0).Value), " ")
                    RstRslt.MoveNext()
                Loop Until RstRslt.EOF
            End If
            RstRslt.Close()
        End If
        CompList = Comps
    End Function

    ''' <summary>
    ''' Runs the job for the toolbar button Btn: 0 screen, 1 printer, 2 file, 3 electronic
    ''' submission.
    ''' </summary>
    Private Sub PrtData(ByVal Btn As Short)
        Dim Comps As String
        Keypr = 0
        Comps = CompList()
        ScrStr = ""
        If Comps = "" Then
            ErrMess(18, "", "", 0)
            Exit Sub
        End If
        If Psel = 6 Or Psel = 7 Then
            PrtFmy(Comps, Btn)
        Else
            ShowEntypa(Comps, Btn = 0)
        End If
    End Sub

    ''' <summary>
    ''' Opens Entypa on the companies in Comps. With Show False, Entypa prints every company and
    ''' closes.
    ''' </summary>
    Private Sub ShowEntypa(ByVal Comps As String, ByVal Show As Boolean)
        Dim Frm As Entypa
        Select Case Psel
            Case 1
                PopStr = "Μισθωτές Υπηρ.|Ελεύθερα Επαγγ.|Αμοιβές ΔΣ|Εξοδος|"
                LbPopUp.ShowDialog()
                If PopSelected = 0 Or PopSelected = 4 Then Exit Sub
                EntKin = PopSelected
                EntEmp = False
            Case 4
                PopStr = "Μισθοδοτηθέντων|Τεκμαρτό Αυτοκινήτων|Εξοδος|"
                LbPopUp.ShowDialog()
                If PopSelected = 0 Or PopSelected = 3 Then Exit Sub
                EntKin = PopSelected
                EntBebTyp = 0
        End Select
        ' Entypa draws the provisional return for every year as form 0.
        EntSel = IIf(Psel = 5, 0, Psel)
        EntRec = Comps
        EntRst = "" : EntYpo = ""
        EntAnt = 1
        EntShow = Show
        EntPdf = False
        EntEmail = 0
        EntProst(0) = 0 : EntProst(1) = 0
        EntAnal = False : EntChgPg = False
        EntEtos(0) = Val(Etos.Text)
        EntOikodom = Oikodom.CheckState = CheckState.Checked
        EntNayt = Nayt.CheckState = CheckState.Checked
        Select Case Psel
            Case 0, 5
                ' EntApo 0 limits the return to the month in EntEos.
                EntApo = 0 : EntEos = Val(Mon.Text)
            Case 1
                EntApo = 0 : EntEos = 0
            Case 3
                ' Form 3 reads its month from EntApo.
                EntApo = Val(Mon.Text) : EntEos = 0
            Case 4
                EntApo = 1 : EntEos = 12
            Case 35
                ' Stamp duty is returned per quarter (Entypa prints EntEos / 3), so the month is
                ' widened to its quarter, e.g. May gives 4 to 6.
                EntEos = ((Val(Mon.Text) - 1) \ 3 + 1) * 3
                EntApo = EntEos - 2
        End Select
        Frm = New Entypa
        Frm.MdiParent = Main
        Frm.Show()
    End Sub

    ''' <summary>
    ''' Withheld-tax print (Btn 0 or 1) or file (Btn 2, or 3 to go on to the electronic submission)
    ''' for each company, through LbEktyp.CalcProsMonth in the way Cust7 drives its copy: a first
    ''' pass with ErgNo 0 fills the company totals, the second writes the chosen output.
    ''' </summary>
    Private Sub PrtFmy(ByVal Comps As String, ByVal Btn As Short)
        Dim Sums(3, 11) As Integer
        Dim Prt As New Lbprint
        Dim ErgNo, ErgazNo As Byte
        Dim I As Integer

        PopStr = "Μισθωτές Υπηρ.|Ελεύθερα Επαγγ.|Εξοδος|"
        LbPopUp.ShowDialog()
        If PopSelected = 0 Or PopSelected = 3 Then Exit Sub
        ErgazNo = PopSelected
        If Btn <= 1 Then ErgNo = 1 Else ErgNo = Btn

        On Error GoTo PrintErr
        If ErgNo = 1 Then
            Prt.MdiParent = Main
            Prt.Show()
            Prt.InitTitles("LbCompDt  ErgDt", "Εταιρεία  Εργ/μενος")
        End If
        For I = 1 To Len(Comps) Step 10
            CalcProsMonth(Prt, Trim(Mid(Comps, I, 10)), Val(Etos.Text), Val(Mon.Text), Sums, 0, ErgazNo, Oikodom.CheckState = CheckState.Checked, Nayt.CheckState = CheckState.Checked)
            CalcProsMonth(Prt, Trim(Mid(Comps, I, 10)), Val(Etos.Text), Val(Mon.Text), Sums, ErgNo, ErgazNo, Oikodom.CheckState = CheckState.Checked, Nayt.CheckState = CheckState.Checked)
        Next
        If ErgNo = 1 Then
            Prt.FixTitles("Εκτύπωση Παρακρατούμενων Φόρων (Eτος " & Etos.Text & " - Mήνα " & Mon.Text & ")", 0, False)
            Prt.FixTitles("                                                           Ακαθ/στες    Σύνολο    Καθαρές Αναλογούν                        ", 1, False)
            Prt.FixTitles("Κωδικός   |Επώνυμο                  |Ονομα     |Α.Φ.Μ.   |  Αποδοχές| Εισφορών|  Αποδοχές|    Φόρος|Εισφ.Αλλ.|Χαρτ.+OΓΑ|KK|", 2, True)
            Prt.Initprint(123, 3, 0, 0, False, False, False, "", "", "")
            Prt.PictPages()
        End If
        On Error GoTo 0
        Exit Sub
PrintErr:
        MsgBox(Err.Number & " " & Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ !!!")
        Resume Next
    End Sub

    Private Sub Etos_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Etos.Enter
        Etos.SelectionStart = 0
        Etos.SelectionLength = Etos.MaxLength
    End Sub

    Private Sub Etos_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Etos.Leave
        FixNumTxt(Etos, 0, False)
        ' A year shorter than 4 digits falls back to the year of Sdate.
        If Len(Trim(Etos.Text)) < 4 Then Etos.Text = VB.Year(Sdate)
    End Sub

    Private Sub Mon_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Mon.Enter
        Mon.SelectionStart = 0
        Mon.SelectionLength = Mon.MaxLength
    End Sub

    Private Sub Mon_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Mon.Leave
        FixNumTxt(Mon, 0, False)
        ' A month outside 1 to 12 falls back to the month of Sdate.
        If Val(Mon.Text) < 1 Or Val(Mon.Text) > 12 Then Mon.Text = VB.Month(Sdate)
    End Sub

    Private Sub Tools_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button1.Click, Button2.Click, Button3.Click, Button4.Click, Button5.Click
        Dim Button As System.Windows.Forms.ToolStripItem = eventSender
        Select Case Button.Owner.Items.IndexOf(Button)
            Case 0, 1, 2, 3
                PrtData(Button.Owner.Items.IndexOf(Button))
            Case 4
                Exodos()
        End Select
    End Sub
End Class
