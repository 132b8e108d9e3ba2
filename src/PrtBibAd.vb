' Collects selection ranges and exports data from them over ADODB. Three control arrays, Ccode,
' Ycode and Ecode, each hold a from bound (0), a to bound (1) and a wildcard pattern (2). On Leave
' each bound is checked against Company, Ypo or Ergaz, and FixAll enables the Ycode and Ecode
' ranges only when both Ccode bounds hold the same non-empty value. F10 or the first toolbar
' button passes the ranges to PrtBibl. The second toolbar button writes an XML file through
' WrtTaktAdia, WrtTaktOne and CalcOne, or through WrtEidSkAdia and WrtEidSkOne; all of these read
' and advance the shared Rslt cursor. KeyPr carries the last key to Activated, and ScrStr holds
' one flag character per listed row, where "1" selects that row.
Imports ADODB
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Public Class PrtBibAd
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Short-lived lookup cursor shared by the Leave handlers, Epilbut_Click, Tools_ButtonClick and
    ''' PrtData. Each use opens and closes it within one method, so two of these lookups must never
    ''' run nested.
    ''' </summary>
    Dim RstRslt As Recordset = New Recordset
    ''' <summary>
    ''' Last key seen by KeyDown. F3 makes the next Activated take the pick from Gcode, and -1 stops
    ''' it from being taken again. Zero makes Activated focus Ccode(0). Epilbut_Click stores F4 so
    ''' that neither action happens.
    ''' </summary>
    Dim KeyPr As Short
    ''' <summary>
    ''' Filled by CountCtrls at load and passed to Lbmodule for Enter, Up and Down navigation.
    ''' </summary>
    Dim FldCnt As Short
    ''' <summary>
    ''' Export cursor opened by WrtTaktAdia or WrtEidSkAdia. The per-block writers, CalcOne and
    ''' CheckData all read its current row, and the writers also move it forward, so the position
    ''' after each call matters to the next one.
    ''' </summary>
    Dim Rslt As Recordset = New Recordset
    ''' <summary>
    ''' OR-list condition built from ScrStr. Tools_ButtonClick builds it before calling WrtTaktAdia
    ''' or WrtEidSkAdia, which append it to their query. It is cleared after each print or export.
    ''' </summary>
    Dim SqlStr As String
    Dim RowNo As Integer
    ''' <summary>
    ''' Copies of the three range controls, normalised by FixOria to width 4 for Y and 10 for C and
    ''' E before they are used in queries.
    ''' </summary>
    Dim Y(2) As String
    Dim C(2) As String
    Dim E(2) As String
    ''' <summary>
    ''' Cleared by WrtTaktAdia when a CalcOne call leaves an employee with no taken days or with a
    ''' zero EaApod(0). The user must then confirm before InterAdiaFl opens.
    ''' </summary>
    Dim AllOk As Boolean
    ''' <summary>
    ''' Lets message 143 appear at most once in each WrtTaktAdia run.
    ''' </summary>
    Dim ShowMess As Boolean
    ''' <summary>
    ''' Set once WrtTaktOne meets a second row with the same first nine characters of Fields(14). It
    ''' shows the duplicate report on its first use and finishes it at the end of the run.
    ''' </summary>
    Dim OneFnd As Boolean
    ''' <summary>
    ''' Running number written as f_aa; each XML block restarts it at zero.
    ''' </summary>
    Dim Aa As Integer
    ''' <summary>
    ''' Entitlement days for the current employee, summed by CalcOne across that employee's rows.
    ''' </summary>
    Dim Dad As Single
    ''' <summary>
    ''' Taken days. Lad(0) sums Kapod 6 rows and Lad(1) sums Kapod 4 and 7 rows. Lad(2) holds the
    ''' extra days CalcOne adds from the previous year's December calculation.
    ''' </summary>
    Dim Lad(2) As Single
    ''' <summary>
    ''' Amounts in hundredths, because the XML output divides them by 100. Index 0 belongs to Lad(0)
    ''' and index 1 to Lad(1). EaApod ends with index 0 as the share for Lad(0) and index 1 as the
    ''' rest.
    ''' </summary>
    Dim AdApod(1) As Long
    Dim EaApod(1) As Long
    ''' <summary>
    ''' First IProslipsi of the last CalcOne call, read as characters 1-4, 5-6 and 7-8 when it is
    ''' written out reversed as a dd/MM/yyyy text.
    ''' </summary>
    Dim Pros As String
    ''' <summary>
    ''' First nine characters of Fields(14) for the group being written. A change in this value ends
    ''' the inner loop of WrtTaktOne.
    ''' </summary>
    Dim Oafm As String
    Dim Apox As String
    ''' <summary>
    ''' Reason text put into the comments for Lad(1): Kparat for a Kapod 4 row, otherwise the fixed
    ''' text set in CalcOne.
    ''' </summary>
    Dim Parat As String


    ''' <summary>
    ''' Report form that lists rows sharing the first nine characters of Fields(14) during
    ''' WrtTaktOne.
    ''' </summary>
    Dim Prt As Lbprint = New Lbprint

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()
        InitializeComponent()
        ' Main must already exist because the form attaches itself to it as an MDI child during
        ' construction.
        Me.MdiParent = Main
        Main.Show()
    End Sub
    ''' <summary>
    ''' Only the pattern box gets its whole text selected on entry; the bound boxes keep the caret
    ''' where it lands.
    ''' </summary>
    Private Sub Ecode_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ecode.Enter
        Dim Index As Short = Ecode.GetIndex(eventSender)
        If Index = 2 Then
            Ecode(2).SelectionStart = 0
            Ecode(2).SelectionLength = Ecode(2).MaxLength
        End If
    End Sub
    ''' <summary>
    ''' For a bound box the value is looked up in Ergaz together with the Ccode of the same index. A
    ''' match shows the trimmed Eepon and Eonoma; no match clears both boxes. The pattern box is
    ''' padded with "*" to 10 characters, so "AB" becomes "AB********".
    ''' </summary>
    Private Sub Ecode_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ecode.Leave
        Dim Index As Short = Ecode.GetIndex(eventSender)
        Select Case Index
            Case 0, 1
                If Trim(Ecode(Index).Text) = "" Then
                    Eepon(Index).Text = ""
                    ' Exit Sub here skips the FixAll call at the end, unlike Ccode_Leave, which
                    ' uses Exit Select.
                    Exit Sub
                End If
                ' The Ecode bound is checked within the company held in the Ccode bound with the
                ' same index, so from and to may belong to different Ccode values.
                RstRslt.Open("Select Eepon,Eonoma From Ergaz Where Ccode='" & SqlQ(Trim(Ccode(Index).Text)) & "' And Ecode='" & SqlQ(Trim(Ecode(Index).Text)) & "'", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
                If RstRslt.RecordCount > 0 Then
                    Eepon(Index).Text = Trim(RstRslt.Fields(0).Value) & " " & Trim(RstRslt.Fields(1).Value)
                Else
                    Ecode(Index).Text = ""
                    Eepon(Index).Text = ""
                End If
                RstRslt.Close()
            Case 2
                Ecode(2).Text = Trim(Ecode(2).Text)
                Do While Len(Ecode(2).Text) < 10 : Ecode(2).Text = Ecode(2).Text & "*" : Loop
        End Select
        FixAll()
    End Sub
    ''' <summary>
    ''' Builds a pipe-separated list for Lbscroll. When one company is selected it lists that
    ''' company's Ergaz rows in Eepon order; otherwise it lists every Company row in Cepon order.
    ''' These orders must match the queries in PrtData and Tools_ButtonClick, which read ScrStr
    ''' flags back by row position.
    ''' </summary>
    Private Sub Epilbut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Epilbut.Click
        Dim Scaleft, Scatop As Short
        Dim Title As String
        Dim Str As String = ""
        If Trim(Ccode(0).Text) = Trim(Ccode(1).Text) And Trim(Ccode(0).Text) <> "" Then
            Title = "Επιλογή Εργαζομένων"
            RstRslt.Open("Select Eepon,Eonoma From Ergaz Where Ccode='" & SqlQ(Ccode(0).Text) & "' Order By Eepon", MisCon, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockReadOnly)
            If RstRslt.RecordCount > 0 Then
                With RstRslt
                    .MoveFirst()
                    Do
                        Str = Str & Trim(.Fields(0).Value) & " " & Trim(.Fields(1).Value) & "|"
                        .MoveNext()
                    Loop Until .EOF
                End With
            End If
        Else
            Title = "Επιλογή Εταιρειών"
            RstRslt.Open("Select Cepon From Company Order By Cepon", MisCon, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockReadOnly)
            If RstRslt.RecordCount > 0 Then
                With RstRslt
                    .MoveFirst()
                    Do
                        Str = Str & Trim(.Fields(0).Value) & "|"
                        .MoveNext()
                    Loop Until .EOF
                End With
            End If
        End If
        ' A single Close serves both branches, since exactly one of them opened the cursor.
        RstRslt.Close()
        If Str <> "" Then
            Lbscroll.MdiParent = Main
            Lbscroll.Show()
            ' Centres the list within the client size of Main, given by MainClWid and MainClHei.
            Scaleft = (MainClWid - Lbscroll.Width) / 2
            Scatop = (MainClHei - Lbscroll.Height) / 2
            Lbscroll.InitScroll(Scaleft, Scatop, Title, Str, True)
        End If
        ' F4 keeps the next Activated from taking a Gcode pick or moving focus back to Ccode(0).
        KeyPr = System.Windows.Forms.Keys.F4
    End Sub
    Private Sub Etos_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Etos.Enter
        With Etos
            .SelectionStart = 0
            .SelectionLength = .MaxLength
        End With
    End Sub
    ''' <summary>
    ''' After FixNumTxt, any value shorter than four characters is replaced by the year of Sdate.
    ''' For example, "24" becomes that year.
    ''' </summary>
    Private Sub Etos_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Etos.Leave
        FixNumTxt(Etos, 0, False)
        If Len(Trim(Etos.Text)) < 4 Then Etos.Text = Year(Sdate)
    End Sub
    Private Sub Ccode_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ccode.Enter
        Dim Index As Short = Ccode.GetIndex(eventSender)
        If Index = 2 Then
            Ccode(2).SelectionStart = 0
            Ccode(2).SelectionLength = Ccode(2).MaxLength
        End If
    End Sub
    Private Sub Ycode_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ycode.Enter
        Dim Index As Short = Ycode.GetIndex(eventSender)
        If Index = 2 Then
            Ycode(2).SelectionStart = 0
            Ycode(2).SelectionLength = Ycode(2).MaxLength
        End If
    End Sub
    ''' <summary>
    ''' Same checking as Ecode_Leave, against Company alone. On an empty bound it uses Exit Select,
    ''' so FixAll still runs and clearing a bound disables the Ycode and Ecode ranges at once.
    ''' </summary>
    Private Sub Ccode_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ccode.Leave
        Dim Index As Short = Ccode.GetIndex(eventSender)
        Select Case Index
            Case 0, 1
                If Trim(Ccode(Index).Text) = "" Then
                    Cepon(Index).Text = ""
                    Exit Select
                End If
                ' A bound that is not found is blanked, which also makes FixAll treat the Ccode
                ' range as not a single company.
                RstRslt.Open("Select Cepon From Company Where Ccode='" & SqlQ(Trim(Ccode(Index).Text)) & "'", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
                If RstRslt.RecordCount > 0 Then
                    Cepon(Index).Text = RstRslt.Fields(0).Value
                Else
                    Ccode(Index).Text = ""
                    Cepon(Index).Text = ""
                End If
                RstRslt.Close()
            Case 2
                Ccode(2).Text = Trim(Ccode(2).Text)
                Do While Len(Ccode(2).Text) < 10 : Ccode(2).Text = Ccode(2).Text & "*" : Loop
        End Select
        FixAll()
    End Sub
    ''' <summary>
    ''' Checks a Ypo bound within the Ccode of the same index. An unknown value blanks the box and
    ''' Yaddr; the pattern box is padded with "*" to 10 characters.
    ''' </summary>
    Private Sub Ycode_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ycode.Leave
        Dim Index As Short = Ycode.GetIndex(eventSender)
        Select Case Index
            Case 0, 1
                If Trim(Ycode(Index).Text) = "" Then
                    Yaddr(Index).Text = ""
                    Exit Sub
                End If
                RstRslt.Open("Select Yaddr From Ypo Where Ccode='" & SqlQ(Trim(Ccode(Index).Text)) & "' And Ycode='" & SqlQ(Trim(Ycode(Index).Text)) & "'", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
                If RstRslt.RecordCount > 0 Then
                    Yaddr(Index).Text = RstRslt.Fields(0).Value
                Else
                    Ycode(Index).Text = ""
                    Yaddr(Index).Text = ""
                End If
                RstRslt.Close()
            Case 2
                Ycode(2).Text = Trim(Ycode(2).Text)
                Do While Len(Ycode(2).Text) < 10 : Ycode(2).Text = Ycode(2).Text & "*" : Loop
        End Select
        FixAll()
    End Sub
    ''' <summary>
    ''' Releases Rslt and sets CompSel back to True; Load had set it to False.
    ''' </summary>
    Private Sub PrtBibAd_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        CompSel = True
        Rslt = Nothing
    End Sub
    Private Sub Exodos()
        Me.Close()
    End Sub
    ''' <summary>
    ''' Takes the digit in the fifth character of the button name. 0 or 1 focuses Ccode, 2 or 3
    ''' focuses Ycode(0 or 1), and 4 or 5 focuses Ecode(0 or 1). For example, "Find3" focuses
    ''' Ycode(1). It then simulates F3 so the matching search form opens for that box.
    ''' </summary>
    Private Sub Find_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Find.Click
        Dim Index As Short
        Index = CShort(Mid(eventSender.name, 5, 1))
        If CShort(Index) <= 1 Then Ccode(Index).Focus()
        If Index = 2 Or Index = 3 Then Ycode(Index - 2).Focus()
        If Index >= 4 Then Ecode(Index - 4).Focus()
        PrtBibAd_KeyDown(Me, New System.Windows.Forms.KeyEventArgs(System.Windows.Forms.Keys.F3))
    End Sub
    ''' <summary>
    ''' After an F3 search, copies the pick from Gcode into the box that is still active and runs
    ''' its Leave handler to check it. It then moves focus to the next box (index 0 to 1, index 1 to
    ''' 2).
    ''' </summary>
    Private Sub PrtBibAd_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
        Dim I As Short
        If WindowState = FormWindowState.Minimized Then Exit Sub
        If KeyPr = System.Windows.Forms.Keys.F3 Then
            Select Case Strings.Left(Me.ActiveControl.Name, 5)
                Case "Ccode"
                    I = Ccode.GetIndex(Me.ActiveControl)
                    ' A Ccode pick is taken whole from Gcode(0) whenever it is not blank.
                    If Trim(Gcode(0)) <> "" Then
                        Ccode(Ccode.GetIndex(Me.ActiveControl)).Text = Trim(Gcode(0))
                        Ccode_Leave(Ccode(Ccode.GetIndex(Me.ActiveControl)), New System.EventArgs())
                    End If
                    If I = 0 Then Ccode(1).Focus() Else Ccode(2).Focus()
                Case "Ycode"
                    I = Ycode.GetIndex(Me.ActiveControl)
                    ' A Ycode pick is taken only when the first 10 characters of Gcode(5) equal
                    ' Ccode(0). Characters 11-14 are then the value, so with Ccode(0) "C1" a
                    ' Gcode(5) of "C1" padded to 10 followed by "0002" yields "0002".
                    If Trim(Strings.Left(Gcode(5), 10)) = Trim(Ccode(0).Text) Then
                        Ycode(I).Text = Trim(Mid(Gcode(5), 11, 4))
                        Ycode_Leave(Ycode(I), New System.EventArgs())
                        If I = 0 Then Ycode(1).Focus() Else Ycode(2).Focus()
                    End If
                Case "Ecode"
                    I = Ecode.GetIndex(Me.ActiveControl)
                    If Trim(Strings.Left(Gcode(11), 10)) = Trim(Ccode(0).Text) Then
                        ' For Ecode, Gcode(11) uses the same layout with a 10-character value at
                        ' characters 11-20.
                        Ecode(I).Text = Trim(Mid(Gcode(11), 11, 10))
                        Ecode_Leave(Ecode(I), New System.EventArgs())
                        If I = 0 Then Ecode(1).Focus() Else Ecode(2).Focus()
                    End If
            End Select
            KeyPr = -1 ' The pick is taken once, not again at a later activation.
        End If
        ' KeyPr is 0 after load, after PrtData and after Enter, Up or Down, so the next activation
        ' puts focus back on Ccode(0).
        If KeyPr = 0 Then Ccode(0).Focus()
    End Sub
    ''' <summary>
    ''' Attached to the Click of every control at load. Clicks on anything that is neither named
    ''' Find... nor a Button reactivate the form, which runs the Activated logic above.
    ''' </summary>
    Private Sub ForAll_Click(sender As Object, e As EventArgs)
        If Strings.Left(sender.Name, 4) <> "Find" And Not TypeOf sender Is Button Then Me.Activate()
    End Sub
    Private Sub Frm_Click(sender As Object, e As EventArgs) Handles Me.Click
        Me.Activate()
    End Sub
    ''' <summary>
    ''' Walks the tab order with GetNextControl, starting from the form, and hooks ForAll_Click to
    ''' each control found. It then sets defaults: the year of Sdate, months 1 to 12, and all-"*"
    ''' patterns filled to each box's MaxLength.
    ''' </summary>
    Private Sub PrtBibAd_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim Ctrls As New List(Of Control)
        Dim ctrl As Control = Me.GetNextControl(CType(Me, Control), True)
        Ctrls.Add(ctrl)

        While ctrl IsNot Nothing
            ctrl = Me.GetNextControl(ctrl, True)
            If ctrl IsNot Nothing Then
                Ctrls.Add(ctrl)
            End If
        End While
        For Each CtrlT As Control In Ctrls
            AddHandler CtrlT.Click, AddressOf ForAll_Click
        Next
        Me.Top = VB6.TwipsToPixelsY(150)
        Me.Left = VB6.TwipsToPixelsX(160)
        KeyPr = 0
        CompSel = False
        ScrStr = ""
        FixColors(Me)
        Warn.BackColor = ColorTranslator.FromOle(&H80FFFF)
        CountCtrls(Me, FldCnt)
        LoadPrtImages(Me, 4, ImgLst, Tools)
        Etos.Text = Year(Sdate)
        Mon(0).Text = "1"
        Mon(1).Text = "12"
        Ccode(2).Text = StrDup(Ccode(2).MaxLength, "*")
        Ycode(2).Text = StrDup(Ycode(2).MaxLength, "*")
        Ecode(2).Text = StrDup(Ecode(2).MaxLength, "*")
        ' A preset Scomp fills both Ccode bounds and checks each one, so FixAll starts with the
        ' Ycode and Ecode ranges enabled for that company.
        If Scomp <> "" Then
            Ccode(0).Text = Scomp : Ccode_Leave(Ccode(0), New System.EventArgs())
            Ccode(1).Text = Scomp : Ccode_Leave(Ccode(1), New System.EventArgs())
        End If
        FixAll()
    End Sub
    ''' <summary>
    ''' Handles keys only when no modifier is held. KeyData divided by &amp;H10000 leaves only the
    ''' Shift, Control and Alt bits, so any of them gives a non-zero Shift and the switch is
    ''' skipped.
    ''' </summary>
    Private Sub PrtBibAd_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        If Shift = 0 Then
            Select Case KeyCode
                Case System.Windows.Forms.Keys.Enter
                    eventArgs.Handled = True
                    ' Down does the same as Enter. Setting KeyCode to 0 stores 0 in KeyPr, so the
                    ' next Activated refocuses Ccode(0).
                    Lbmodule.KeyDown(Me, FldCnt, Me.ActiveControl.TabIndex, True)
                    KeyCode = 0
                Case System.Windows.Forms.Keys.Up
                    eventArgs.Handled = True
                    Lbmodule.KeyUp(Me, FldCnt, Me.ActiveControl.TabIndex, True)
                    KeyCode = 0
                Case System.Windows.Forms.Keys.Down
                    eventArgs.Handled = True
                    Lbmodule.KeyDown(Me, FldCnt, Me.ActiveControl.TabIndex, True)
                    KeyCode = 0
                Case System.Windows.Forms.Keys.Escape      'Εξοδος
                    eventArgs.Handled = True
                    Exodos()
                Case System.Windows.Forms.Keys.F3      'Αναζητηση
                    eventArgs.Handled = True
                    ' F3 opens a search form only for the from and to boxes (index 0 or 1) of the
                    ' field type that has focus. KeyPr keeps F3 so Activated can take the pick
                    ' afterwards.
                    If Strings.Left(Me.ActiveControl.Name, 5) = "Ccode" Then
                        If Ccode.GetIndex(Me.ActiveControl) <= 1 Then
                            LbCompSrch.MdiParent = Main
                            LbCompSrch.Show()
                        End If
                    End If
                    If Strings.Left(Me.ActiveControl.Name, 5) = "Ycode" Then
                        If Ycode.GetIndex(Me.ActiveControl) <= 1 Then
                            YpoSrch.MdiParent = Main
                            YpoSrch.Show()
                        End If
                    End If
                    If Strings.Left(Me.ActiveControl.Name, 5) = "Ecode" Then
                        If Ecode.GetIndex(Me.ActiveControl) <= 1 Then
                            ErgSrch.MdiParent = Main
                            ErgSrch.Show()
                        End If
                    End If
                Case System.Windows.Forms.Keys.F6
                    eventArgs.Handled = True
                    Epilbut_Click(Epilbut, New System.EventArgs())
                Case System.Windows.Forms.Keys.F10
                    eventArgs.Handled = True
                    PrtData()
                    KeyCode = 0
            End Select
        End If
        KeyPr = KeyCode
    End Sub
    ''' <summary>
    ''' The button's position among its owner's items picks the action: 0 prints, 1 exports and 2
    ''' closes the form.
    ''' </summary>
    Private Sub Tools_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button3.Click, Button2.Click, Button1.Click
        Dim Button As System.Windows.Forms.ToolStripItem = CType(eventSender, System.Windows.Forms.ToolStripItem)
        Select Case Button.Owner.Items.IndexOf(Button)
            Case 0
                PrtData()
            Case 1
                ' Without PrtAdEidSk checked, a popup offers create-file (1), manual entry (2) and
                ' exit (3); exit or no choice (0) ends here. With it checked, PopSelected is
                ' forced to 1 and the export goes through WrtEidSkAdia.
                If PrtAdEidSk.CheckState = CheckState.Unchecked Then
                    PopStr = "Δημιουργία Αρχείου|" &
                              "Χειροκίνητη Εισαγωγή|" &
                              "Εξοδος|"
                    LbPopUp.ShowDialog()
                    If PopSelected = 3 Or PopSelected = 0 Then Exit Sub
                    If PopSelected = 1 Then MsgBox("Το πρόγραμμα θα συμπεριλάβει ΟΛΑ τα υποκαταστήματα της εταιρείας.", MsgBoxStyle.Information, "ΠΡΟΣΟΧΗ")
                Else
                    PopSelected = 1
                End If
                ' Turns the ScrStr flags into an OR-list over the Ergaz rows of the selected
                ' company, in the same Eepon order that Epilbut_Click listed. For example, ScrStr
                ' "101" over rows E1, E2 and E3 gives "(Ergaz.Ecode='E1' Or Ergaz.Ecode='E3' Or ".
                If ScrStr <> "" And (Ccode(0).Text = Ccode(1).Text And Ccode(0).Text <> "") Then
                    SqlStr = "("
                    RstRslt.Open("Select Ecode From Ergaz Where Ccode='" & SqlQ(Ccode(0).Text) & "' Order By Ergaz.Eepon", MisCon, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockReadOnly)
                    If RstRslt.RecordCount > 0 Then
                        RstRslt.MoveFirst()
                        RowNo = 1
                        Do
                            If Mid(ScrStr, RowNo, 1) = "1" Then SqlStr = SqlStr & "Ergaz.Ecode='" & SqlQ(RstRslt.Fields(0).Value) & "' Or "
                            RstRslt.MoveNext()
                            RowNo = RowNo + 1
                        Loop Until RstRslt.EOF
                    End If
                    RstRslt.Close()
                End If
                ' With nothing flagged only "(" remains (length 1), so the condition is dropped.
                ' Otherwise the trailing " Or " (4 characters) is cut and ")" is added.
                If Len(SqlStr) > 3 Then SqlStr = Strings.Left(SqlStr, Len(SqlStr) - 4) & ")" Else SqlStr = ""
                EntRec = SqlStr
                If PrtAdEidSk.CheckState = CheckState.Unchecked Then
                    If PopSelected = 1 Then
                        WrtTaktAdia()
                    Else
                        ' Manual entry needs a single non-empty Ycode, with both bounds equal.
                        ' Otherwise ErrMess 92 is shown and Exit Select also skips the clearing of
                        ' ScrStr, SqlStr and EntRec below.
                        If Trim(Ycode(0).Text) <> Trim(Ycode(1).Text) Or Trim(Ycode(0).Text) = "" Then ErrMess(92, "", "", 0) : Exit Select
                        InterAdia.ShowDialog()
                    End If
                Else
                    WrtEidSkAdia()
                End If
                ' Clears the selection so the next print or export starts without a row filter.
                ScrStr = ""
                SqlStr = ""
                EntRec = ""

            Case 2
                Exodos()
        End Select
    End Sub
#Region "Fixes"
    ''' <summary>
    ''' The Ycode and Ecode boxes, Find buttons 2-5 and toolbar item 1 are enabled only when both
    ''' Ccode bounds are equal and not blank. The equality test compares untrimmed text.
    ''' </summary>
    Private Sub FixAll()
        Ycode(0).Enabled = Ccode(0).Text = Ccode(1).Text And Trim(Ccode(0).Text) <> ""
        Ycode(1).Enabled = Ycode(0).Enabled
        Ycode(2).Enabled = Ycode(0).Enabled
        Ecode(0).Enabled = Ycode(0).Enabled
        Ecode(1).Enabled = Ycode(0).Enabled
        Ecode(2).Enabled = Ycode(0).Enabled
        Find(2).Enabled = Ycode(0).Enabled
        Find(3).Enabled = Ycode(0).Enabled
        Find(4).Enabled = Ycode(0).Enabled
        Find(5).Enabled = Ycode(0).Enabled
        ' When the Ccode bounds differ, the narrower ranges are emptied and the patterns reset to
        ' all "*", so a stale range from another company cannot reach a query.
        If Ccode(0).Text <> Ccode(1).Text Then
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
        Tools.Items(1).Enabled = Ycode(0).Enabled
    End Sub

#End Region
    ''' <summary>
    ''' Gathers the three ranges through FixOria and, when ScrStr is set, builds the row filter. It
    ''' then hands everything to PrtBibl with the year, the month range and both checkbox states.
    ''' KeyPr is set to 0 first so the next activation refocuses Ccode(0).
    ''' </summary>
    Private Sub PrtData()
        KeyPr = 0
        SqlStr = ""
        EntRst = ""
        Y(0) = Ycode(0).Text : Y(1) = Ycode(1).Text : Y(2) = Ycode(2).Text
        FixOria(Y(0), Y(1), Y(2), 4)
        C(0) = Ccode(0).Text : C(1) = Ccode(1).Text : C(2) = Ccode(2).Text
        FixOria(C(0), C(1), C(2), 10)
        E(0) = Ecode(0).Text : E(1) = Ecode(1).Text : E(2) = Ecode(2).Text
        FixOria(E(0), E(1), E(2), 10)
        If ScrStr <> "" Then
            SqlStr = "("
            ' When the Ccode range is not one company, the flags map onto Company rows in Cepon
            ' order and give an Ergaz.Ccode list. Otherwise they map onto that company's Ergaz
            ' rows in Eepon order and give an Ergaz.Ecode list. Both orders match what
            ' Epilbut_Click listed.
            If Ccode(0).Text <> Ccode(1).Text Or Ccode(0).Text = "" Then
                RstRslt.Open("Select Ccode From Company Order By Cepon", MisCon, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockReadOnly)
                If RstRslt.RecordCount > 0 Then
                    RstRslt.MoveFirst()
                    RowNo = 1
                    Do
                        If Mid(ScrStr, RowNo, 1) = "1" Then SqlStr = SqlStr & "Ergaz.Ccode='" & SqlQ(RstRslt.Fields(0).Value) & "' Or "
                        RstRslt.MoveNext()
                        RowNo = RowNo + 1
                    Loop Until RstRslt.EOF
                End If
                RstRslt.Close()
            Else
                RstRslt.Open("Select Ecode From Ergaz Where Ccode='" & SqlQ(C(0)) & "' Order By Ergaz.Eepon", MisCon, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockReadOnly)
                If RstRslt.RecordCount > 0 Then
                    RstRslt.MoveFirst()
                    RowNo = 1
                    Do
                        If Mid(ScrStr, RowNo, 1) = "1" Then SqlStr = SqlStr & "Ergaz.Ecode='" & SqlQ(RstRslt.Fields(0).Value) & "' Or "
                        RstRslt.MoveNext()
                        RowNo = RowNo + 1
                    Loop Until RstRslt.EOF
                End If
                RstRslt.Close()
            End If
            ' Same trimming as in Tools_ButtonClick; the result is also stored in EntRst.
            If Len(SqlStr) > 3 Then SqlStr = Strings.Left(SqlStr, Len(SqlStr) - 4) & ")" Else SqlStr = ""
            EntRst = SqlStr
        End If
        PrtBibl(C(0), C(1), C(2), E(0), E(1), E(2), Y(0), Y(1), Y(2), Val(Etos.Text), Val(Mon(0).Text), Val(Mon(1).Text), SqlStr, PrtNoAd.CheckState = CheckState.Checked, PrtAdEidSk.CheckState = CheckState.Checked)
        SqlStr = ""
        ScrStr = ""
    End Sub
    Private Sub Mon_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Mon.Enter
        Dim Index As Short = Mon.GetIndex(eventSender)
        With Mon(Index)
            .SelectionStart = 0
            .SelectionLength = .MaxLength
        End With
    End Sub
    ''' <summary>
    ''' After FixNumTxt, a value of 0 (including blank, since Val("") is 0) or above 12 is replaced
    ''' by the month of Sdate. For example, "13" becomes that month.
    ''' </summary>
    Private Sub Mon_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Mon.Leave
        Dim Index As Short = Mon.GetIndex(eventSender)
        FixNumTxt(Mon(Index), 0, False)
        If Val(Mon(Index).Text) = 0 Or Val(Mon(Index).Text) > 12 Then Mon(Index).Text = Month(Sdate)
    End Sub

    ''' <summary>
    ''' Selects the Ergaz rows of Ccode(0) that have Kins rows of the listed Kapod values in the
    ''' chosen year. It then checks every row with CheckData before any output, so a bad row stops
    ''' the run before the file is opened. Finally it writes one YearHolidayEA block per Ypo.Ypar
    ''' run through WrtTaktOne.
    ''' </summary>
    Private Sub WrtTaktAdia()
        On Error GoTo DbError
        E(0) = Ecode(0).Text : E(1) = Ecode(1).Text : E(2) = Ecode(2).Text
        FixOria(E(0), E(1), E(2), 10)
        ' Loads the limits for this company and year; CalcOne's day calculations depend on them.
        LoadDtComp(Ccode(0).Text, Val(Etos.Text))    'Φορτωνει τα ορια του τρεχοντος ΛΧ 
        OneFnd = False
        ShowMess = True
        AllOk = True
        Dim sqlquer As String = "Select Ypo.Ypar,Ypo.OaedCode,Ypo.SepeCode,Ypo.YkadEfor,Ypo.KoinCode,CergOrg,CkadEfor,Yafm,CikaCode,CikaPass,Eamk,EariMhtr,Eepon,Eonoma+Eonoma1,Eafm,Ecode,Ycode,Company.Lmemo From (Ergaz Inner Join Company On Ergaz.Ccode=Company.Ccode) Inner Join Ypo On Ergaz.Ccode=Ypo.Ccode And Ergaz.Eypo=Ypo.Ycode " &
                        "Where Ergaz.Eoikodom=0 And Ergaz.EypalOrom<=2 And Ergaz.Ccode='" & SqlQ(Ccode(0).Text) & "' And Exists(Select * From Kins Where Kins.Ccode=Ergaz.Ccode And Kins.Ecode=Ergaz.Ecode And Kins.Kapod In (0,3,4,6,7,9) And Kins.Ketos=" & Val(Etos.Text) & ") "
        ' And binds tighter than Or, so this reads: E(0) set, or E(1) set, or E(2) set and not all
        ' "*".
        If E(0) <> "" Or E(1) <> "" Or E(2) <> "" And E(2) <> StrDup(10, "*") Then
            ' Once the branch is taken, both bounds are added even if one is empty.
            sqlquer &= " And Ergaz.Ecode>='" & SqlQ(Trim(E(0))) & "'" & " And Ergaz.Ecode<='" & SqlQ(Trim(E(1))) & "'"
            If E(2) <> "" And E(2) <> StrDup(10, "*") Then sqlquer &= " And Ergaz.Ecode Like '" & SqlQ(Trim(E(2))) & "'"
        End If
        If SqlStr <> "" Then sqlquer &= " And " & SqlStr
        ' The order by Ypar and then Eafm is needed by WrtTaktOne, which ends a block when Ypar
        ' changes and groups consecutive rows that share the first nine characters of Eafm.
        sqlquer &= "Order By Ypo.Ypar,Ergaz.Eafm"
        Rslt.Open(sqlquer, MisCon, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockReadOnly)
        If Rslt.RecordCount > 0 Then
            'Ελεγχος για ΑΦΜ ΕΙΚΑ AMKA Σεπε Φυλακων
            Rslt.MoveFirst()
            Do
                If Not CheckData() Then GoTo ErrClose
                Rslt.MoveNext()
            Loop Until Rslt.EOF
            Rslt.MoveFirst()

            ' These values come from the first row only, after the cursor is rewound.
            IkaCode = Rslt.Fields(8).Value
            IkaPass = Rslt.Fields(9).Value
            ' CodYeka is the number in the second character of Lmemo.
            CodYeka = Val(Mid(Rslt.Fields(17).Value, 2, 1))
            FlExtName = "C:\" & Trim(Ccode(0).Text) & ".xml"
            ' The file is opened only when GetFile succeeds; otherwise the code jumps straight to
            ' cleanup.
            If Not GetFile(Trim(Ccode(0).Text), "") Then GoTo ErrClose
            FileOpen(1, FlExtName, OpenMode.Output, OpenAccess.Write, OpenShare.LockWrite)
            PrintLine(1, Chr(239) & Chr(187) & Chr(191) & "<?xml version=""1.0"" encoding=""utf-8""?>")
            PrintLine(1, "<YearHolidaysEA xmlns:xs=""http://www.w3.org/2001/XMLSchema"" xmlns=""http://www.yeka.gr/EA"">")
            ' Each WrtTaktOne call consumes one Ypar run and leaves the cursor on the next run's
            ' first row or at EOF.
            Do
                WrtTaktOne()
            Loop Until Rslt.EOF
            Rslt.Close()
            PrintLine(1, "</YearHolidaysEA>")
            FileClose(1)
            ' Duplicates were listed into Prt while rows were written. Here the report gets its
            ' titles and pages, and message 131 is shown.
            If OneFnd Then
                Prt.FixTitles("Εργαζόμενοι με διπλές καρτέλλες", 0, False)
                Prt.FixTitles("Ονοματεπώνυμο Εργαζομένου                               |", 1, True)
                Prt.Initprint(56, 2, 0, 0, True, True, False, "", "Sample Enterprises", "")
                Prt.PictPages()
                ErrMess(131, "", "", 0)
            End If
            ' Missing leave data does not block the file, but the user must answer Yes before
            ' InterAdiaFl opens.
            If Not AllOk Then
                If (MsgBox("Δεν έχουν ΟΛΟΙ οι εργαζόμενοι στοιχεία αδειών και επιδόματος αδείας. Η ηλεκτρονική αποστολή των αδειών στο ΥΕΚΑ θα γίνει με δική σας ευθύνη.", MsgBoxStyle.YesNo + MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ") = MsgBoxResult.Yes) Then
                    InterAdiaFl.MdiParent = Main
                    InterAdiaFl.Show()
                End If
            Else
                InterAdiaFl.MdiParent = Main
                InterAdiaFl.Show()
            End If
        End If
        GoTo ErrClose
' On any error the message is shown and control falls through to the same cleanup as a normal
' finish.
DbError:
        MsgBox(Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
ErrClose:
        ' Cleanup closes file 1 and, if still open, the cursor, so a new run can open them again.
        FileClose(1)
        If Rslt.State = ADODB.ObjectStateEnum.adStateOpen Then Rslt.Close()
        On Error GoTo 0
    End Sub
    ''' <summary>
    ''' Writes the header of one block from the current row and then one ErgazomenoiEA element per
    ''' employee group. A group is the consecutive rows sharing the first nine characters of
    ''' Fields(14). CalcOne is called once for each row of a group, so the sums cover all of them.
    ''' The method returns with the cursor on the next block's first row or at EOF.
    ''' </summary>
    Private Sub WrtTaktOne()
        Dim Ccode As String
        Dim AXoreta(2) As String

        Ccode = Rslt.Fields(0).Value

        PrintLine(1, "<YearHolidayEA xmlns="""">")
        PrintLine(1, "<f_aa_pararthmatos>" & Trim(Rslt.Fields(0).Value) & "</f_aa_pararthmatos>")
        PrintLine(1, "<f_rel_protocol></f_rel_protocol>")
        PrintLine(1, "<f_rel_date></f_rel_date>")
        PrintLine(1, "<f_year>" & Val(Etos.Text) & "</f_year>")
        PrintLine(1, "<f_ypiresia_sepe>" & Trim(Rslt.Fields(2).Value) & "</f_ypiresia_sepe>")
        If Trim(Rslt.Fields(5).Value) <> "" Then
            PrintLine(1, "<f_ergodotikh_organwsh>" & ConvStrUtf(Trim(Strings.Left(Rslt.Fields(5).Value, 20))) & "</f_ergodotikh_organwsh>")
        Else
            PrintLine(1, "<f_ergodotikh_organwsh/>")
        End If
        ' Fields(6) is read by fixed position: characters 1-2 and 4-5 give the main code, and
        ' 13-14 with 16-17 and 25-26 with 28-29 give two more. A blank pair is written as an empty
        ' element.
        PrintLine(1, "<f_kad_kyria>" & Mid(Rslt.Fields(6).Value, 1, 2) & Mid(Rslt.Fields(6).Value, 4, 2) & "</f_kad_kyria>")
        If Trim(Mid(Rslt.Fields(6).Value, 13, 2) & Mid(Rslt.Fields(6).Value, 16, 2)) <> "" Then
            PrintLine(1, "<f_kad_deyt_1>" & Mid(Rslt.Fields(6).Value, 13, 2) & Mid(Rslt.Fields(6).Value, 16, 2) & "</f_kad_deyt_1>")
        Else
            PrintLine(1, "<f_kad_deyt_1/>")
        End If
        If Trim(Mid(Rslt.Fields(6).Value, 25, 2) & Mid(Rslt.Fields(6).Value, 28, 2)) <> "" Then
            PrintLine(1, "<f_kad_deyt_2>" & Mid(Rslt.Fields(6).Value, 25, 2) & Mid(Rslt.Fields(6).Value, 28, 2) & "</f_kad_deyt_2>")
        Else
            PrintLine(1, "<f_kad_deyt_2/>")
        End If
        PrintLine(1, "<f_kad_deyt_3/>")
        PrintLine(1, "<f_kad_deyt_4/>")
        PrintLine(1, "<f_kad_pararthmatos>" & Mid(Rslt.Fields(3).Value, 1, 2) & Mid(Rslt.Fields(3).Value, 4, 2) & "</f_kad_pararthmatos>")
        PrintLine(1, "<f_kallikratis_pararthmatos>" & Trim(Rslt.Fields(4).Value) & "</f_kallikratis_pararthmatos>")
        PrintLine(1, "<f_comments></f_comments>")
        PrintLine(1, "<f_afm_proswpoy>" & Strings.Left(Rslt.Fields(7).Value, 9) & "</f_afm_proswpoy>")
        ' The f_aa numbering restarts for every block.
        Aa = 0
        PrintLine(1, "<Ergazomenoi>")
        Do
            If Not CheckData() Then Exit Sub
            PrintLine(1, "<ErgazomenoiEA>")
            Aa = Aa + 1
            Oafm = Strings.Left(Rslt.Fields(14).Value, 9)
            Parat = ""
            ' The per-group sums are zeroed here before CalcOne adds to them.
            Dad = 0
            Lad(0) = 0
            Lad(1) = 0
            AdApod(0) = 0
            AdApod(1) = 0
            EaApod(0) = 0
            EaApod(1) = 0
            Do
                CalcOne()
                Rslt.MoveNext()
                ' At EOF the cursor is stepped back to the last row, and at a new group it is
                ' stepped back one row. The fields below are therefore read from the group's last
                ' row, and the MoveNext further down moves to the next group.
                If Rslt.EOF Then Rslt.MoveLast() : Exit Do
                If Oafm <> Strings.Left(Rslt.Fields(14).Value, 9) Then Rslt.MovePrevious() : Exit Do
                If Not OneFnd Then
                    Prt.MdiParent = Main
                    Prt.Show()
                    Prt.InitTitles("", "")
                End If
                ' From the second row of a group onward, the row is added to the duplicate report.
                ' The name is padded to 56 characters and followed by "1    ". Prt is shown and
                ' given titles only the first time in a run.
                Prt.PutLine(Trim(Rslt.Fields(12).Value) & " " & Trim(Rslt.Fields(13).Value) & Space(56 - Len(Trim(Rslt.Fields(12).Value) & " " & Trim(Rslt.Fields(13).Value))) & "1    ", "")
                OneFnd = True
            Loop
            PrintLine(1, "<f_aa>" & Aa & "</f_aa>")
            PrintLine(1, "<f_afm>" & Strings.Left(Rslt.Fields(14).Value, 9) & "</f_afm>")
            PrintLine(1, "<f_amka>" & Rslt.Fields(10).Value & "</f_amka>")
            PrintLine(1, "<f_amika>" & Trim(Mid(Rslt.Fields(11).Value, 1, 10)) & "</f_amika>")
            PrintLine(1, "<f_eponymo>" & ConvStrUtf(Trim(Rslt.Fields(12).Value)) & "</f_eponymo>")
            PrintLine(1, "<f_onoma>" & ConvStrUtf(Trim(Rslt.Fields(13).Value)) & "</f_onoma>")
            ' Pros is reordered from positions 1-4, 5-6 and 7-8, so "AAAABBCC" is written as
            ' "CC/BB/AAAA".
            PrintLine(1, "<f_proslipsidate>" & Mid(Pros, 7, 2) & "/" & Mid(Pros, 5, 2) & "/" & Mid(Pros, 1, 4) & "</f_proslipsidate>")
            PrintLine(1, "<f_days_right>" & Int(Dad) & "</f_days_right>")
            PrintLine(1, "<f_days_received>" & Int(Lad(0)) & "</f_days_received>")
            ' Hundredths are divided by 100. For example, 123456 becomes "1,234.56", with
            ' separators from the current culture.
            PrintLine(1, "<f_apodoxes>" & Format(AdApod(0) / 100, "##,##0.00") & "</f_apodoxes>")
            PrintLine(1, "<f_apodoxes_sup>" & Format(EaApod(0) / 100, "##,##0.00") & "</f_apodoxes_sup>")
            AXoreta(2) = ""
            ' Part 1 days produce a comment with Parat and both part-1 amounts.
            If Lad(1) <> 0 Then
                AXoreta(0) = Format(AdApod(1) / 100, "###,##0.00")
                AXoreta(1) = Format(EaApod(1) / 100, "###,##0.00")
                AXoreta(2) = AXoreta(2) & ConvStrUtf("ΤΟ ΥΠΟΛΟΙΠΟ ΤΗΣ ΑΔΕΙΑΣ ΕΧΕΙ ΑΠΟΖΗΜΙΩΘΕΙ " & Parat & " (Αδεια=" & AXoreta(0) & " Επίδομα=" & AXoreta(1) & ")")
            End If
            ' For the year named in the condition, days left over are added to the comment. With
            ' Dad 22, Lad(0) 15 and Lad(1) 4.4, the count is 22 - 15 - 4 = 3.
            If Dad > (Lad(0) + Math.Round(Lad(1), 0)) And Val(Etos.Text) = 2020 Then AXoreta(2) = AXoreta(2) & ConvStrUtf(" ΜΕΤΑΦΟΡΑ " & (Dad - Lad(0) - Math.Round(Lad(1), 0)) & " ΗΜΕΡΩΝ ΕΤΗΣΙΑΣ ΚΑΝΟΝΙΚΗΣ ΑΔΕΙΑΣ ΕΤΟΥΣ 2020 ΕΩΣ 30/06/2021 ΒΑΣΗ ΤΗΣ ΔΙΑΤΑΞΗΣ ΑΡ.69 ΤΟΥ Ν.4756/2020")
            ' For the year named here, a non-zero Lad(2) from CalcOne is reported as carried-over
            ' days.
            If Lad(2) <> 0 And Val(Etos.Text) = 2021 Then AXoreta(2) = AXoreta(2) & ConvStrUtf(" ΜΕΤΑΦΟΡΑ " & Lad(2) & " ΗΜΕΡΩΝ ΕΤΗΣΙΑΣ ΚΑΝΟΝΙΚΗΣ ΑΔΕΙΑΣ ΕΤΟΥΣ 2020 ΕΩΣ 30/06/2021 ΒΑΣΗ ΤΗΣ ΔΙΑΤΑΞΗΣ ΑΡ.69 ΤΟΥ Ν.4756/2020")
            ' Print writes no line end, so f_comments and the closing tag below share one line.
            If AXoreta(2) <> "" Then Print(1, "<f_comments>" & AXoreta(2) & "</f_comments>") Else Print(1, "<f_comments></f_comments>")
            PrintLine(1, "</ErgazomenoiEA>")

            ' Moves past the group's last row and leaves the block at EOF or when Fields(0)
            ' changes.
            Rslt.MoveNext()
            If Rslt.EOF Then Exit Do
            If Ccode <> Rslt.Fields(0).Value Then Exit Do
        Loop
        PrintLine(1, "</Ergazomenoi>")
        PrintLine(1, "</YearHolidayEA>")
    End Sub
    ''' <summary>
    ''' Checks the current Rslt row in a fixed order. The first empty field found shows its message
    ''' and makes the result False. The value in Fields(10) must be exactly 11 characters after
    ''' trimming.
    ''' </summary>
    Private Function CheckData() As Boolean
        CheckData = False
        If Trim(Rslt.Fields(2).Value) = "" Then
            MsgBox("Η υπηρεσία ΣΕΠΕ είναι ασυμπλήρωτη.", MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
            Exit Function
        ElseIf Trim(Rslt.Fields(3).Value) = "" Then
            MsgBox("Ο ΚΑΔ υπακαταστήματος είναι ασυμπλήρωτος.", MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
            Exit Function
        ElseIf Trim(Rslt.Fields(4).Value) = "" Then
            MsgBox("Η κοινότητα του υποκαταστήματος είναι ασυμπλήρωτη.", MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
            Exit Function
        ElseIf Trim(Rslt.Fields(6).Value) = "" Then
            MsgBox("Ο ΚΑΔ της εταιρείας είναι ασυμπλήρωτος.", MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
            Exit Function
        ElseIf Trim(Rslt.Fields(7).Value) = "" Then
            MsgBox("Ο ΑΦΜ του υπευθύνου είναι ασυμπλήρωτος.", MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
            Exit Function
        ElseIf Len(Trim(Rslt.Fields(10).Value)) <> 11 Then
            MsgBox("Ο ΑMKA είναι λάθος. Εργαζόμενος:" & Rslt.Fields(15).Value, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
            Exit Function
        End If
        Return True
    End Function

    ''' <summary>
    ''' Adds one row's figures to Dad, Lad, AdApod and EaApod. It counts ErgDates periods that touch
    ''' the year and loads this row's Kins records for the year in month and Kapod order. The first
    ''' record gives the hire data and the entitlement; each Kapod 3, 4, 6 or 7 record then adds
    ''' taken days or amounts. The result is offset by GetPrevYpolEaAd's remainders, and EaApod is
    ''' finally split between its two parts.
    ''' </summary>
    Private Sub CalcOne()
        Dim Rsltn As Recordset = New Recordset
        Dim RsltDt As Recordset = New Recordset
        Dim Krec(2) As Kinrec
        Dim Hmeres As Integer
        Dim GonikesHm As Integer
        Dim SqlStr As String
        Dim Row As Short
        Dim Bm As Object
        Dim ThaPar As Boolean
        Dim Ad(1) As Integer
        Dim I As Short
        Dim Kin1 As Kinrec
        Dim IrthanYpal As Long
        Dim LDad As Long
        Dim LadEa As Long
        Dim LadAd As Long
        Dim DelTo As Boolean = False
        Krec(0).Initialize()
        Krec(1).Initialize()
        Krec(2).Initialize()
        ' More than one ErgDates period in the year sets DelTo. That changes which entitlement
        ' path runs below.
        RsltDt.Open("Select Dpros,Dapol From ErgDates Where Ccode='" & SqlQ(Ccode(0).Text) & "' And Ecode='" & SqlQ(Rslt.Fields(15).Value) & "' And (Left(Dpros,4)='" & SqlQ(Etos.Text) & "' Or Left(Dapol,4)='" & SqlQ(Etos.Text) & "') " &
                   "Order By Dpros", MisCon, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockReadOnly)
        DelTo = RsltDt.RecordCount > 1
        RsltDt.Close()
        SqlStr = "Select Ergaz.*,Kins.Ccode,Kins.Ecode,Kins.Ketos,Kins.Kmonth,Kins.Kapod From Kins Inner Join Ergaz On Kins.Ccode=Ergaz.Ccode And Kins.Ecode=Ergaz.Ecode Where Kins.Kapod In (0,3,4,6,7,9) And Kins.Ketos=" & Val(Etos.Text) & " And Kins.Ccode='" & SqlQ(Ccode(0).Text) & "' And Kins.Ecode='" & SqlQ(Rslt.Fields(15).Value) & "' " &
                 "Order By Kins.Ccode,Kins.Ecode,Kins.Kmonth,Kins.Kapod"
        Rsltn.Open(SqlStr, MisCon, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockReadOnly)
        If Rsltn.RecordCount > 0 Then
            ' The Kins key is read from the last five columns. This works however many columns
            ' Ergaz.* returns, because those five are selected after it.
            Krec(0).Ccode = Rsltn.Fields(Rsltn.Fields.Count - 5).Value
            Krec(0).Ecode = Rsltn.Fields(Rsltn.Fields.Count - 4).Value
            Krec(0).Ketos = Rsltn.Fields(Rsltn.Fields.Count - 3).Value
            Krec(0).Kmonth = Rsltn.Fields(Rsltn.Fields.Count - 2).Value
            Krec(0).Kapod = Rsltn.Fields(Rsltn.Fields.Count - 1).Value
            LoadKinKin(Krec(0), False, False, True, True, False, False, False, False)
            CalcKinSums(Krec(0))
            Krec(1) = Krec(0)
            Krec(2) = Krec(0)
            Pros = Krec(0).IProslipsi(0)
            Apox = ""
            ' Scans slots 9 down to 0 for the last filled IProslipsi. Apox is set only when that
            ' slot's IApoxorisi falls in the chosen year.
            Row = 9
            Do
                If Krec(0).IProslipsi(Row) <> "" Then
                    If Krec(0).IApoxorisi(Row) <> "" Then
                        If Mid(Krec(0).IApoxorisi(Row), 1, 4) = Etos.Text Then Apox = Krec(0).IApoxorisi(Row)
                    End If
                    Exit Do
                End If
                Row = Row - 1
            Loop Until Row < 0
            Krec(1).Ketos = Val(Etos.Text)
            If (Apox <> "" And Val(Etos.Text) <= 2017) Then
                Krec(1).Kmonth = Val(Mid(Apox, 5, 2)) : Krec(1).Kapod = 7
            Else
                Krec(1).Kmonth = 12 : Krec(1).Kapod = 6
            End If
            ' The years are compared as four-character strings, which order the same way as the
            ' numbers.
            If Apox = "" Or (Mid(Apox, 1, 4) >= Etos.Text And Mid(Krec(0).IProslipsi(0), 1, 4) <= Etos.Text) Then
                ' This comparison converts the text to a number. The entitlement record is loaded
                ' only for a single period and from the year in the condition onward.
                If Not DelTo And Etos.Text >= 2017 Then 'Εικονικό κιν. κανονικής αποζ 
                    LoadKinErg(Krec(1), Rsltn, True, False, True, False, False)
                End If
                ' For the year and flag tested here, December of the previous year is calculated
                ' under that year's limits. The result is added to Dad and kept in Lad(2), and the
                ' current year's limits are reloaded before the CalcDays call below.
                If Krec(1).Ketos = 2021 And GlComp.Cadia20 = 1 Then
                    LoadDtComp(Ccode(0).Text, Val(Etos.Text) - 1)    'Φορτωνει τα ορια του τρεχοντος ΛΧ 
                    Kin1 = Krec(1)
                    Kin1.Ketos = Kin1.Ketos - 1 : Kin1.Kmonth = 12
                    CalcDays(Kin1, Hmeres, GonikesHm, False, False, False, True, True, True, True, False)
                    Dad = Dad + Kin1.Khmeres / 1000
                    Lad(2) = Kin1.Khmeres / 1000
                    LoadDtComp(Ccode(0).Text, Val(Etos.Text))    'Φορτωνει τα ορια του τρεχοντος ΛΧ 
                End If
                ' LadAd and LadEa come back in thousandths of a day and are used below to offset
                ' the days and amounts of this year's records.
                GetPrevYpolEaAd(Rsltn.Fields(0).Value, Rsltn.Fields(1).Value, CInt(Val(Etos.Text)), LadAd, LadEa, IrthanYpal, LDad)
                ' "0 Or (A And B)" is True only when Iplhres and Ifull are both 1.
                CalcDays(Krec(1), Hmeres, GonikesHm, False, True, False,
                         0 Or (Krec(0).Iplhres = 1 And Krec(0).Ifull = 1), False, False, False,
                         False)
                ' Hmeres is in thousandths of a day. For example, 21500 adds RoundNum(21.5, 0).
                Dad = Dad + RoundNum(Hmeres / 1000, 0)
            End If
            ' With several periods, up to the year in the condition, every later Kins record adds
            ' its own period's entitlement. A record whose hire and leave slots repeat those of
            ' the record before it (ThaPar) is skipped. The bookmark puts the cursor back on the
            ' first record for the loop below.
            If DelTo And Val(Etos.Text) <= 2017 Then
                If Not Rsltn.EOF Then Bm = Rsltn.Bookmark
                Do
                    ThaPar = False
                    Rsltn.MoveNext()
                    If Rsltn.EOF Then Exit Do
                    Krec(1).Ccode = Rsltn.Fields(Rsltn.Fields.Count - 5).Value
                    Krec(1).Ecode = Rsltn.Fields(Rsltn.Fields.Count - 4).Value
                    Krec(1).Ketos = Rsltn.Fields(Rsltn.Fields.Count - 3).Value
                    Krec(1).Kmonth = Rsltn.Fields(Rsltn.Fields.Count - 2).Value
                    Krec(1).Kapod = Rsltn.Fields(Rsltn.Fields.Count - 1).Value
                    LoadKinKin(Krec(1), False, False, True, True, False, False, False, False)
                    Row = 0
                    'Ελεγχει για να μην υπερχεθεί το ίδιο
                    Do
                        ' Each slot of the previous record is compared with all ten slots of this
                        ' record. One equal non-blank pair is enough to treat this record as the
                        ' same period.
                        For I = 0 To 9
                            If Trim(Krec(2).IProslipsi(Row) & Krec(2).IApoxorisi(Row) & Krec(1).IProslipsi(Row) & Krec(1).IApoxorisi(Row)) <> "" Then
                                If (Krec(2).IProslipsi(Row) = Krec(1).IProslipsi(I) And Krec(2).IApoxorisi(Row) = Krec(1).IApoxorisi(I)) Then ThaPar = True : Exit For
                            End If
                        Next I
                        If ThaPar Then Exit Do
                        Row = Row + 1
                    Loop Until Row > 9
                    If Not ThaPar Then
                        Apox = ""
                        Row = 9
                        Do
                            If Krec(1).IProslipsi(Row) <> "" Then
                                If Krec(1).IApoxorisi(Row) <> "" Then
                                    If Mid(Krec(1).IApoxorisi(Row), 1, 4) = Etos.Text Then Apox = Krec(1).IApoxorisi(Row)
                                End If
                                Exit Do
                            End If
                            Row = Row - 1
                        Loop Until Row < 0
                        If Apox <> "" Then
                            Krec(1).Kmonth = Val(Mid(Apox, 5, 2)) : Krec(1).Kapod = 7
                        Else
                            Krec(1).Kmonth = 12 : Krec(1).Kapod = 6
                        End If
                        If (Apox = "" Or Mid(Apox, 1, 4) >= CStr(Val(Etos.Text))) And Mid(Krec(1).IProslipsi(0), 1, 4) <= CStr(Val(Etos.Text)) Then
                            CalcDays(Krec(1), Hmeres, GonikesHm, False, True, False, False, False, False, False, False)
                            Dad = Dad + RoundNum(Hmeres / 1000, 0)
                        End If
                    End If
                    Krec(2) = Krec(1)
                Loop
                Rsltn.Bookmark = Bm
            End If
            ' Runs over every record again, from the first, taking only Kapod 3, 4, 6 and 7.
            Do
                If Rsltn.Fields(Rsltn.Fields.Count - 1).Value = 3 Or Rsltn.Fields(Rsltn.Fields.Count - 1).Value = 4 Or Rsltn.Fields(Rsltn.Fields.Count - 1).Value = 6 Or Rsltn.Fields(Rsltn.Fields.Count - 1).Value = 7 Then
                    Krec(0).Ccode = Rsltn.Fields(Rsltn.Fields.Count - 5).Value
                    Krec(0).Ecode = Rsltn.Fields(Rsltn.Fields.Count - 4).Value
                    Krec(0).Ketos = Rsltn.Fields(Rsltn.Fields.Count - 3).Value
                    Krec(0).Kmonth = Rsltn.Fields(Rsltn.Fields.Count - 2).Value
                    Krec(0).Kapod = Rsltn.Fields(Rsltn.Fields.Count - 1).Value
                    LoadKinKin(Krec(0), False, False, True, True, False, False, False, False)
                    CalcKinSums(Krec(0))
                    If Krec(0).Kapod <> 3 Then
                        If Krec(0).Kapod = 6 Then
                            If Krec(0).IcalcType <> 2 Then
                                CalcHmAdeias(Krec(0), False, True, Ad)
                                ' With IadEidSk set, days are quartered. For example, Ad(1) = 8
                                ' counts as 2.
                                Lad(0) = Lad(0) + RoundNum(IIf(Krec(0).IadEidSk = 1, Ad(1) / 4, Ad(1)), 0)
                            Else
                                If Krec(0).Ipenth Then
                                    ' For IcalcType 2, Khmeres in thousandths is divided by 1000,
                                    ' or by 1200 when Ipenth is set. It is divided by four times
                                    ' that with IadEidSk. For example, 6000 gives 6 days.
                                    Lad(0) = Lad(0) + RoundNum(IIf(Krec(0).IadEidSk = 1, Krec(0).Khmeres / 4800, Krec(0).Khmeres / 1200), 0)
                                Else
                                    Lad(0) = Lad(0) + RoundNum(IIf(Krec(0).IadEidSk = 1, Krec(0).Khmeres / 4000, Krec(0).Khmeres / 1000), 0)
                                End If
                            End If

                            ' The remaining previous days in LadAd are taken off the running
                            ' Lad(0). For example, Lad(0) 10 and LadAd 4000 give Lad(0) 6 and add
                            ' Sapod times 6/10. Once LadAd is 0, each later record adds its full
                            ' Sapod.
                            If (LadAd / 1000) < Lad(0) Then
                                Lad(0) = Lad(0) - (LadAd / 1000)
                                AdApod(0) = AdApod(0) + RoundNum(Krec(0).Sapod * (Lad(0) / (Lad(0) + (LadAd / 1000))), 0)
                                LadAd = 0
                            Else
                                ' When the previous days cover everything so far, LadAd keeps the
                                ' rest (in thousandths), Lad(0) drops to 0 and no amount is added.
                                LadAd = ((LadAd / 1000) - Lad(0)) * 1000 : Lad(0) = 0
                            End If
                        Else
                            If Krec(0).Ipenth Then
                                Lad(1) = Lad(1) + Math.Round(Krec(0).Khmeres / 1200, 3)
                            Else
                                Lad(1) = Lad(1) + Math.Round(Krec(0).Khmeres / 1000, 3)
                            End If
                            ' Kapod 4 takes its reason from Kparat; Kapod 7 uses the fixed text.
                            If Krec(0).Kapod = 4 Then Parat = Krec(0).Kparat Else Parat = "ΛΟΓΩ ΑΠΟΧΩΡΗΣΗΣ"
                            ' Same offsetting as for Lad(0), applied to the running Lad(1) and
                            ' AdApod(1).
                            If (LadAd / 1000) < Lad(1) Then
                                Lad(1) = Lad(1) - (LadAd / 1000)
                                AdApod(1) = AdApod(1) + RoundNum(Krec(0).Sapod * (Lad(1) / (Lad(1) + (LadAd / 1000))), 0)
                                LadAd = 0
                            Else
                                LadAd = ((LadAd / 1000) - Lad(1)) * 1000 : Lad(1) = 0
                            End If
                        End If
                    Else
                        ' For Kapod 3, LadEa in thousandths offsets the amount. With Khmeres
                        ' 10000, LadEa 4000 and Sapod 50000, 30000 is added and LadEa becomes 0.
                        ' When Khmeres is smaller, LadEa is reduced by Khmeres and the full Sapod
                        ' is added.
                        If LadEa <> 0 Then
                            If Krec(0).Khmeres >= LadEa Then
                                EaApod(0) = EaApod(0) + RoundNum(Krec(0).Sapod * ((Krec(0).Khmeres - LadEa) / Krec(0).Khmeres), 0)
                                EaApod(1) = EaApod(1) + RoundNum(Krec(0).Sapod * ((Krec(0).Khmeres - LadEa) / Krec(0).Khmeres), 0)
                                LadEa = 0
                            Else
                                LadEa = LadEa - Krec(0).Khmeres
                                ' Both parts receive the same additions here, so before the split
                                ' below each holds the same running total.
                                EaApod(0) = EaApod(0) + Krec(0).Sapod
                                EaApod(1) = EaApod(1) + Krec(0).Sapod
                            End If
                        Else
                            EaApod(0) = EaApod(0) + Krec(0).Sapod
                            EaApod(1) = EaApod(1) + Krec(0).Sapod
                        End If
                    End If
                End If
                Rsltn.MoveNext()
            Loop Until Rsltn.EOF
        End If
        Rsltn.Close()
        If Val(Etos.Text) >= 2021 Then
            GetNextYearAd(Ccode(0).Text, Rslt.Fields(15).Value, Val(Etos.Text), AdApod, EaApod, Lad)
        End If
        ' If at least one entitlement day remains untaken, from the year in the condition onward,
        ' message 143 is shown once per run.
        If RoundNum(Dad - Lad(0) - Lad(1), 0) >= 1 And Val(Etos.Text) >= 2021 And ShowMess Then ErrMess(143, "", "", 0) : ShowMess = False
        If Lad(0) + Lad(1) = 0 Or EaApod(0) = 0 Then AllOk = False
        ' Splits the total between the parts. With Dad 20, Lad(0) 15, Lad(1) 5 and a total of
        ' 60000, EaApod(0) becomes 45000 and EaApod(1) becomes 60000 - 45000 = 15000. With Dad 0
        ' the share is Lad(0) over Lad(0) + Lad(1). With no days at all, the whole total goes to
        ' part 0.
        If Dad <> 0 Then
            If Lad(0) < Dad Then
                If Lad(1) <> 0 Then EaApod(0) = RoundNum(EaApod(0) * (Lad(0) / Dad), 0)
            End If
        Else
            If (Lad(0) + Lad(1)) <> 0 Then
                EaApod(0) = RoundNum(EaApod(0) * (Lad(0) / (Lad(0) + Lad(1))), 0)
            End If
        End If
        If Lad(0) + Lad(1) = 0 Then
            EaApod(0) = EaApod(1)
            EaApod(1) = 0
        Else
            EaApod(1) = EaApod(1) - EaApod(0)
        End If

        Rsltn = Nothing
        RsltDt = Nothing
    End Sub
    ''' <summary>
    ''' Selects Kapod 6 Kins rows flagged IadEidSk in KinsIst for Ccode(0), the chosen year and the
    ''' months from Mon(0) to Mon(1). It checks every row with CheckData first and writes one
    ''' YearHolidayEASC block per Ypo.Ypar run through WrtEidSkOne. GetFile, the file output and the
    ''' cleanup follow the same pattern as WrtTaktAdia.
    ''' </summary>
    Private Sub WrtEidSkAdia()
        On Error GoTo DbError
        E(0) = Ecode(0).Text : E(1) = Ecode(1).Text : E(2) = Ecode(2).Text
        FixOria(E(0), E(1), E(2), 10)
        LoadDtComp(Ccode(0).Text, Val(Etos.Text))    'Φορτωνει τα ορια του τρεχοντος ΛΧ 
        OneFnd = False
        ' Column 25 (Orar) is the Oores text of the row's Eorario. WrtEidSkOne reads working days
        ' from it by fixed position.
        Dim sql As String = "Select Ypo.Ypar,Ypo.OaedCode,Ypo.SepeCode,Ypo.YkadEfor,Ypo.KoinCode,CergOrg,CkadEfor,Yafm,CikaCode,CikaPass,Eamk,EariMhtr,Eepon,Eonoma+Eonoma1,Eafm,Ergaz.Ecode,Ycode,Company.Lmemo,ClogTrap,Kins.Ccode,Kins.Ecode,Kins.Ketos,Kins.Kmonth,Kins.Kapod,Cmemo,(Select Oores From Orario Where Orario.Ocode=Ergaz.Eorario) As Orar " &
                 " From (((Ergaz Inner Join Company On Ergaz.Ccode=Company.Ccode) Inner Join Ypo On Ergaz.Ccode=Ypo.Ccode And Ergaz.Eypo=Ypo.Ycode) Inner Join Kins On Kins.Ccode=Ergaz.Ccode And Kins.Ecode=Ergaz.Ecode) Inner Join KinsIst On Kins.Ccode=KinsIst.Ccode And Kins.Ecode=KinsIst.Ecode And Kins.Ketos=KinsIst.Ietos And Kins.Kmonth=KinsIst.Imonth And Kins.Kapod=KinsIst.Iapod" &
                 " Where Ergaz.Eoikodom=0 And Ergaz.EypalOrom<=2 And Ergaz.Ccode='" & SqlQ(Ccode(0).Text) & "' And Kins.Kapod=6 And KinsIst.IadEidSk=1 And Kins.Ketos=" & Val(Etos.Text) & " And Kmonth>=" & Val(Trim(Mon(0).Text)) & " And Kmonth<=" & Val(Trim(Mon(1).Text))
        If E(0) <> "" Or E(1) <> "" Or E(2) <> "" And E(2) <> StrDup(10, "*") Then
            sql &= " And Ergaz.Ecode>='" & SqlQ(Trim(E(0))) & "'" & " And Ergaz.Ecode<='" & SqlQ(Trim(E(1))) & "'"
            If E(2) <> "" And E(2) <> StrDup(10, "*") Then sql &= " And Ergaz.Ecode Like '" & SqlQ(Trim(E(2))) & "'"
        End If
        If SqlStr <> "" Then sql &= " And " & SqlStr
        ' The order keeps each Ypar run together and each Kins.Ecode's months consecutive, as
        ' WrtEidSkOne expects.
        sql &= " Order By Kins.Ccode,Ypo.Ypar,Kins.Ecode,Kins.Ketos,Kins.Kmonth"
        Rslt.Open(sql, MisCon, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockReadOnly)
        If Rslt.RecordCount > 0 Then
            LoadDtComp(Ccode(0).Text, Val(Etos.Text))    'Φορτωνει τα ορια του τρεχοντος ΛΧ 
            'Ελεγχος για ΑΦΜ ΕΙΚΑ AMKA Σεπε Φυλακων
            Rslt.MoveFirst()
            Do
                If Not CheckData() Then GoTo ErrClose
                Rslt.MoveNext()
            Loop Until Rslt.EOF
            Rslt.MoveFirst()

            IkaCode = Rslt.Fields(8).Value
            IkaPass = Rslt.Fields(9).Value
            CodYeka = Val(Mid(Rslt.Fields(17).Value, 2, 1))
            FlExtName = "C:\" & Trim(Ccode(0).Text) & ".xml"
            If Not GetFile(Trim(Ccode(0).Text), "") Then GoTo ErrClose
            FileOpen(1, FlExtName, OpenMode.Output, OpenAccess.Write, OpenShare.LockWrite)
            PrintLine(1, Chr(239) & Chr(187) & Chr(191) & "<?xml version=""1.0"" encoding=""utf-8""?>")
            PrintLine(1, "<YearHolidaysEASC xmlns:xs=""http://www.w3.org/2001/XMLSchema"" xmlns=""http://www.yeka.gr/EASC"">")
            Do
                WrtEidSkOne()
            Loop Until Rslt.EOF
            Rslt.Close()
            PrintLine(1, "</YearHolidaysEASC>")
            FileClose(1)
            InterAdiaFl.MdiParent = Main
            InterAdiaFl.Show()
        End If
        GoTo ErrClose
DbError:
        MsgBox(Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
ErrClose:
        FileClose(1)
        If Rslt.State = ADODB.ObjectStateEnum.adStateOpen Then Rslt.Close()
        On Error GoTo 0
    End Sub
    ''' <summary>
    ''' Writes one block for a run of equal Fields(0). For each row it loads the month's Kins record
    ''' and writes one ErgazomenoiEASC element per leave day. Each day's date is moved past days off
    ''' in the Orar schedule and past holidays found by ChkArgia.
    ''' </summary>
    Private Sub WrtEidSkOne()
        Dim Kin As Kinrec
        Dim Ccode As String
        Dim I As Byte
        Dim STKAdia As Short
        Dim Hmeres1 As Integer
        Dim HmAd(1) As Integer
        Dim Ekke As Byte
        Dim Ad As Byte
        Dim Fnd As Boolean
        Ccode = Rslt.Fields(0).Value

        PrintLine(1, "<YearHolidayEASC xmlns="""">")
        PrintLine(1, "<f_aa_pararthmatos>" & Trim(Rslt.Fields(0).Value) & "</f_aa_pararthmatos>")
        PrintLine(1, "<f_rel_protocol></f_rel_protocol>")
        PrintLine(1, "<f_rel_date></f_rel_date>")
        PrintLine(1, "<f_year>" & Val(Etos.Text) & "</f_year>")
        PrintLine(1, "<f_ypiresia_sepe>" & Trim(Rslt.Fields(2).Value) & "</f_ypiresia_sepe>")
        If Trim(Rslt.Fields(5).Value) <> "" Then
            PrintLine(1, "<f_ergodotikh_organwsh>" & ConvStrUtf(Trim(Strings.Left(Rslt.Fields(5).Value, 20))) & "</f_ergodotikh_organwsh>")
        Else
            PrintLine(1, "<f_ergodotikh_organwsh/>")
        End If
        PrintLine(1, "<f_kad_kyria>" & Mid(Rslt.Fields(6).Value, 1, 2) & Mid(Rslt.Fields(6).Value, 4, 2) & "</f_kad_kyria>")
        If Trim(Mid(Rslt.Fields(6).Value, 13, 2) & Mid(Rslt.Fields(6).Value, 16, 2)) <> "" Then
            PrintLine(1, "<f_kad_deyt_1>" & Mid(Rslt.Fields(6).Value, 13, 2) & Mid(Rslt.Fields(6).Value, 16, 2) & "</f_kad_deyt_1>")
        Else
            PrintLine(1, "<f_kad_deyt_1/>")
        End If
        If Trim(Mid(Rslt.Fields(6).Value, 25, 2) & Mid(Rslt.Fields(6).Value, 28, 2)) <> "" Then
            PrintLine(1, "<f_kad_deyt_2>" & Mid(Rslt.Fields(6).Value, 25, 2) & Mid(Rslt.Fields(6).Value, 28, 2) & "</f_kad_deyt_2>")
        Else
            PrintLine(1, "<f_kad_deyt_2/>")
        End If
        PrintLine(1, "<f_kad_deyt_3/>")
        PrintLine(1, "<f_kad_deyt_4/>")
        PrintLine(1, "<f_kad_pararthmatos>" & Mid(Rslt.Fields(3).Value, 1, 2) & Mid(Rslt.Fields(3).Value, 4, 2) & "</f_kad_pararthmatos>")
        PrintLine(1, "<f_kallikratis_pararthmatos>" & Trim(Rslt.Fields(4).Value) & "</f_kallikratis_pararthmatos>")
        PrintLine(1, "<f_comments></f_comments>")
        PrintLine(1, "<f_not_include_p>1</f_not_include_p>")
        PrintLine(1, "<f_bank>" & Strings.Left(Rslt.Fields(24).Value, 3) & "</f_bank>")
        PrintLine(1, "<f_bank_number>" & Trim(Rslt.Fields(18).Value) & "</f_bank_number>")
        PrintLine(1, "<f_afm_proswpoy>" & Strings.Left(Rslt.Fields(7).Value, 9) & "</f_afm_proswpoy>")
        Aa = 0
        Ekke = 1
        ' This local Pros holds Fields(20), the Kins.Ecode, and is used only to see when the next
        ' row starts another code.
        Dim Pros As String = Rslt.Fields(20).Value
        PrintLine(1, "<Ergazomenoi>")
        Do
            If Not CheckData() Then Exit Sub
            Kin.Ccode = Rslt.Fields(19).Value
            Kin.Ecode = Rslt.Fields(20).Value
            Kin.Ketos = Rslt.Fields(21).Value
            Kin.Kmonth = Rslt.Fields(22).Value
            Kin.Kapod = Rslt.Fields(23).Value
            LoadKinKin(Kin, False, False, True, True, False, False, False, False)
            CalcKinSums(Kin)
            Hmeres1 = 0
            ' Hmeres1 sums column 0 of KergodAx over the twelve months.
            For M As Integer = 0 To 12 - 1
                Hmeres1 = Hmeres1 + Kin.KergodAx(M, 0)
            Next
            CalcHmAdeias(Kin, False, True, HmAd)

            ' For IcalcType 0 the day count is HmAd(1) rounded; otherwise it is HmAd(0).
            If Kin.IcalcType = 0 Then
                STKAdia = RoundNum(HmAd(1), 0)
            Else
                STKAdia = HmAd(0)
            End If
            Ad = 0
            For I = 1 To STKAdia
                PrintLine(1, "<ErgazomenoiEASC>")
                Aa = Aa + 1
                PrintLine(1, "<f_aa>" & Aa & "</f_aa>")
                PrintLine(1, "<f_afm>" & Strings.Left(Rslt.Fields(14).Value, 9) & "</f_afm>")
                PrintLine(1, "<f_amka>" & Rslt.Fields(10).Value & "</f_amka>")
                PrintLine(1, "<f_amika>" & Trim(Mid(Rslt.Fields(11).Value, 1, 10)) & "</f_amika>")
                PrintLine(1, "<f_eponymo>" & ConvStrUtf(Trim(Rslt.Fields(12).Value)) & "</f_eponymo>")
                PrintLine(1, "<f_onoma>" & ConvStrUtf(Trim(Rslt.Fields(13).Value)) & "</f_onoma>")
                PrintLine(1, "<f_proslipsidate>" & Mid(Kin.IProslipsi(0), 7, 2) & "/" & Mid(Kin.IProslipsi(0), 5, 2) & "/" & Mid(Kin.IProslipsi(0), 1, 4) & "</f_proslipsidate>")
                ' Ekke counts the elements written for the current code. Every fourth one (4, 8,
                ' ...) gets type 1 and the others get type 2.
                PrintLine(1, "<f_type_adeia>" & IIf(Ekke Mod 4 = 0, "1", "2") & "</f_type_adeia>")
                ChkArgia(Kin, Fnd, Ad, I)
                Do
                    ' The date is Kadeia(0), read as characters 1-2, 3-4 and 5-8 into a date, plus
                    ' I - 1 + Ad days. Orar has 10 characters per weekday, Monday first. Blank
                    ' text at both (weekday - 1) * 10 + 1 and that position + 70 marks a day off
                    ' and moves Ad on one. For example, Wednesday checks characters 21-25 and
                    ' 91-95.
                    Dim PrtAdHm As Date = Date.FromOADate(CDate(Mid(Kin.Kadeia(0), 1, 2) & "/" & Mid(Kin.Kadeia(0), 3, 2) & "/" & Mid(Kin.Kadeia(0), 5, 4)).ToOADate() + I - 1 + Ad)
                    If Trim(Mid(Rslt.Fields(25).Value, (Weekday(PrtAdHm, FirstDayOfWeek.Monday) - 1) * 10 + 1, 5)) = "" And Trim(Mid(Rslt.Fields(25).Value, (Weekday(PrtAdHm, FirstDayOfWeek.Monday) - 1) * 10 + 71, 5)) = "" Then
                        Ad += 1
                    Else
                        ' On a working day, holidays are checked. The loop ends only when a pass
                        ' finds no holiday, because a holiday shift can land on another day off.
                        ChkArgia(Kin, Fnd, Ad, I)
                        If Not Fnd Then Exit Do
                    End If
                Loop
                PrintLine(1, "<f_adeia_date>" & Format(Date.FromOADate(CDate(Mid(Kin.Kadeia(0), 1, 2) & "/" & Mid(Kin.Kadeia(0), 3, 2) & "/" & Mid(Kin.Kadeia(0), 5, 4)).ToOADate() + I - 1 + Ad), "dd/MM/yyyy") & "</f_adeia_date>")
                ' Sapod in hundredths divided by the days. For example, Sapod 50000 and Khmeres
                ' 5000 give 50000 / 5 / 100 = 100.00 per day.
                PrintLine(1, "<f_hmerisies_miktes_apodoxes>" & Format(Kin.Sapod / (Kin.Khmeres / 1000) / 100, "###,###.00") & "</f_hmerisies_miktes_apodoxes>")
                PrintLine(1, "<f_ergodotikes_eisfores>" & Format(Hmeres1 / (Kin.Khmeres / 1000) / 100, "###,###.00") & "</f_ergodotikes_eisfores>")
                PrintLine(1, "<f_comments></f_comments>")
                PrintLine(1, "</ErgazomenoiEASC>")
                Ekke += 1
            Next

            Rslt.MoveNext()
            If Not Rslt.EOF Then
                ' A new code restarts the type counter and the day offset.
                If Rslt.Fields(20).Value <> Pros Then Ekke = 1 : Ad = 0 : Pros = Rslt.Fields(20).Value
            End If
            If Rslt.EOF Then Exit Do
            ' The block ends at EOF or when Fields(0) changes, leaving the cursor on the next
            ' block's first row.
            If Ccode <> Rslt.Fields(0).Value Then Exit Do
        Loop Until Rslt.EOF
        PrintLine(1, "</Ergazomenoi>")
        PrintLine(1, "</YearHolidayEASC>")
    End Sub
    ''' <summary>
    ''' Only when IwrkArg is 0, checks the candidate date against the first four characters of all
    ''' 30 entries of GlComp.Cargies, formatted as ddMM. Each match moves AdHm on one day and sets
    ''' Fnd. Later entries are compared with the moved date within the same pass.
    ''' </summary>
    Private Sub ChkArgia(ByVal Prtkin As Kinrec, ByRef Fnd As Boolean, ByRef AdHm As Byte, ByRef I As Byte)
        Dim K As Byte
        Fnd = False
        K = 0
        If Prtkin.IwrkArg = 0 Then
            Do
                If Format(Date.FromOADate(CDate(Mid(Prtkin.Kadeia(0), 1, 2) & "/" & Mid(Prtkin.Kadeia(0), 3, 2) & "/" & Mid(Prtkin.Kadeia(0), 5, 4)).ToOADate() + I - 1 + AdHm), "ddMM") = Mid(GlComp.Cargies(K), 1, 4) Then
                    AdHm = AdHm + 1
                    Fnd = True
                End If
                K = K + 1
                If K > 29 Then Exit Do
            Loop
        End If
    End Sub
    ''' <summary>
    ''' Doubles each single quote so a value can sit inside a quoted SQL literal; "a'b" becomes
    ''' "a''b". Appending "" turns Nothing into an empty string.
    ''' </summary>
    Private Function SqlQ(ByVal Txt As Object) As String
        Return Replace(Txt & "", "'", "''")
    End Function
End Class
