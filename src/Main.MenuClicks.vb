' Main MDI form logic for resizing, startup, shutdown and menu clicks. Main_Load sets
' HasFormBeenLoaded, theme, connection, company (Scomp) and menu orientation (VertMenou);
' Main_Resize and the click handlers then rely on that shared state. Most click handlers get the
' clicked item's index from its menu control array and, in normal mode, run the command, mostly
' through ProgramMenu. When menu-design mode (MnuDezine) or user-toolbar building (BuildUserTool)
' is on, they instead toggle the item's check mark and/or pass index and caption to CtrlUserBut.
' Item 516 of Mn62 switches BuildUserTool on and off.
Option Explicit On
Imports System.Runtime.InteropServices
Imports Microsoft.Office.Interop
Imports System.ComponentModel
Imports EO.WebBrowser
Imports ADODB


Partial Public Class Main
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Works out the client area left for child forms, then sizes menu items 1 to 14 to a twentieth
    ''' of its height, with a floor of 23. For example, a height of 600 gives 30, and a height of
    ''' 400 gives 20, which is raised to 23.
    ''' </summary>
    Private Sub Main_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        Dim lm As Short

        ' Resize can fire before Main_Load has run. Until Main_Load sets this flag, nothing is
        ' measured or laid out.
        If Not HasFormBeenLoaded Then Exit Sub
        ' A vertical menu takes width from the client area; a horizontal one takes height. The
        ' toolbar and status bar heights are subtracted in both cases.
        If VertMenou Then
            MainClWid = Me.ClientSize.Width - MainMnu.Width
            MainClHei = Me.ClientSize.Height - MainTools.Height - Stbar.Height
        Else
            MainClWid = Me.ClientSize.Width
            MainClHei = Me.ClientSize.Height - MainMnu.Height - MainTools.Height - Stbar.Height

        End If
        ' Item 0 is never resized here, and the menu must hold at least 15 items.
        For I = 1 To 14
            ' lm is a Short, so the Double quotient is rounded on assignment: 610 / 20 = 30.5
            ' becomes 30 (banker's rounding), and 630 / 20 = 31.5 becomes 32.
            lm = MainClHei / 20
            MainMnu.Items(I).Height = lm
            If MainMnu.Items(I).Height < 23 Then MainMnu.Items(I).Height = 23
        Next
        ' Forces the menu to lay out again with the new item heights.
        MainMnu.PerformLayout()
        ' A visible News window is closed and reopened as a bottom-docked MDI child so it is
        ' placed again against the resized client area.
        If News.Visible Then
            News.Close()
            News.MdiParent = Me
            News.Show()
            News.Dock = DockStyle.Bottom

        End If
    End Sub

    ''' <summary>
    ''' Startup order: parameters, window position, theme, menus, MDI background, application data,
    ''' database connection, company lookup, menu orientation, toolbar and menu colors, then
    ''' highlighting of the current theme.
    ''' </summary>
    Private Sub Main_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim RsAdd2 As New ADODB.Recordset
        Dim lctrl As Control

        ' Any error jumps to ErrIn, whose Resume Next goes on with the statement after the failing
        ' one. A failed step therefore never stops the rest of the setup, and only LoadAppl and
        ' Connect failures are recorded, in AllOk.
        On Error GoTo ErrIn
        ' Set early so that resizes caused by the steps below are handled by Main_Resize.
        HasFormBeenLoaded = True
        Mn4314.Enabled = False
        Mn6404.Enabled = False
        Mn62513.Enabled = False
        Sdate = Now
        Lstr = (Val(Mid$("084023306225056469", 1, 3)) / 12) & (Val(Mid$("084023306225056469", 4, 3)) / 23) & (Val(Mid$("084023306225056469", 7, 3)) / 34) & (Val(Mid$("084023306225056469", 10, 3)) / 45) & (Val(Mid$("084023306225056469", 13, 3)) / 56) & (Val(Mid$("084023306225056469", 16, 3)) / 67)
        Lbmodule.LoadParam()
        InitWinPos()
        ' These defaults apply unless GetTheme replaces them. TempThemeNumber keeps the theme that
        ' was actually loaded.
        ThemeNumber = 0
        ToolbarColor = "#161925"
        MenuColor = "#1f2334"
        GetTheme()
        TempThemeNumber = ThemeNumber
        MenuEditor()
        ' Colors only the first MdiClient found, the area that hosts child forms. Themes up to 16
        ' take the OLE color Param.Colors(7), higher themes get white, and theme 0 then overrides
        ' this with the dark default.
        For Each lctrl In Me.Controls
            If TypeOf lctrl Is MdiClient Then
                If ThemeNumber <= 16 Then
                    lctrl.BackColor = ColorTranslator.FromOle(Param.Colors(7))
                Else
                    lctrl.BackColor = ColorTranslator.FromHtml("#ffffff")
                End If
                If ThemeNumber = 0 Then lctrl.BackColor = ColorTranslator.FromHtml("#161925")
                Exit For
            End If
        Next
        EO.WebBrowser.Runtime.AddLicense("YOUR_EO_LICENSE_KEY")

        ' AllOk starts True and is cleared if loading the application data or connecting fails.
        ' InitCodes runs either way.
        AllOk = True
        If Not LoadAppl(True) Then AllOk = False
        InitCodes()
        If Not Connect() Then AllOk = False
        ' A keyset cursor gives a real RecordCount. A company is chosen only when the table has
        ' exactly one row; with zero or several rows, Scomp is not set here.
        RsAdd2.Open("Select Ccode,Cepon From Company", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
        If RsAdd2.RecordCount = 1 Then
            Scomp = RsAdd2(0).Value
            ' The status bar shows the "Company:" label followed by both trimmed fields.
            Stbar.Items(0).Text = "Εταιρεία:" & Trim(RsAdd2(0).Value) & " " & Trim(RsAdd2(1).Value)
        End If
        RsAdd2.Close()

        Ones(0) = True
        Ones(1) = True
        EnergComp = 1
        ' The first character of Param.Filler picks the menu orientation: "0" means horizontal and
        ' anything else vertical. An empty Filler gives "" and so a vertical menu. The second
        ' character sets BmpFoto the same way.
        VertMenou = (Strings.Left(Param.Filler, 1) <> "0")
        FixMnuSize()

        BmpFoto = (Mid$(Param.Filler, 2, 1) <> "0")
        MainTools.BackColor = ColorTranslator.FromHtml(ToolbarColor)
        MainTools.LayoutStyle = ToolStripLayoutStyle.Flow
        MainMnu.BackColor = ColorTranslator.FromHtml(MenuColor)
        MainMnu.ForeColor = Color.White
        ' Fixed-size toolbar buttons with unscaled images. The toolbar needs at least 19 items.
        For I = 0 To 18
            MainTools.Items(I).AutoSize = False
            MainTools.Items(I).ImageScaling = ToolStripItemImageScaling.None
        Next
        ' In both theme menus, characters 5 and 6 of each item name are read as a number. The item
        ' equal to ThemeNumber is drawn red with the canvas image: a name with "03" in that
        ' position marks theme 3. A non-numeric name or a missing image file raises an error,
        ' which Resume Next skips.
        For Each Mn As Windows.Forms.ToolStripMenuItem In Mn1000.DropDownItems.OfType(Of Windows.Forms.ToolStripMenuItem)()
            If CDbl(Mid$(Mn.Name, 5, 2)) = ThemeNumber Then
                Mn.ForeColor = ColorTranslator.FromHtml("#d80027")
                Mn.Image = Image.FromFile(My.Application.Info.DirectoryPath & "/Images/canvas.png")
            End If
        Next
        For Each Mn As Windows.Forms.ToolStripMenuItem In Mn1100.DropDownItems.OfType(Of Windows.Forms.ToolStripMenuItem)()
            If CDbl(Mid$(Mn.Name, 5, 2)) = ThemeNumber Then
                Mn.ForeColor = ColorTranslator.FromHtml("#d80027")
                Mn.Image = Image.FromFile(My.Application.Info.DirectoryPath & "/Images/canvas.png")
            End If
        Next
        MainMnu.CanOverflow = True
        GoTo ErrOut
ErrIn:
        Resume Next
ErrOut:
        On Error GoTo 0
        ' Drops the recordset reference after it has been closed above.
        RsAdd2 = Nothing

    End Sub

    Private Sub MDIForm_MouseMove(ByRef Button As Short, ByRef Shift As Short, ByRef X As Single, ByRef Y As Single)

        If BuildUserTool Then
        End If
    End Sub

    ''' <summary>
    ''' Shutdown order: close News, disconnect if the connection is open, call AddUsed, then
    ''' LoadAppl(False, False). If LoadAppl fails, End stops the program at once and FileClose(99)
    ''' is never reached.
    ''' </summary>
    Private Sub Main_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        If News.Visible Then News.Close()
        If MisCon.State = ADODB.ObjectStateEnum.adStateOpen Then Disconnect()
        AddUsed()
        If Not LoadAppl(False, False) Then End
        If Appl.Multi = False Then FileClose(99)
    End Sub

    ''' <summary>
    ''' Normal mode applies only when both mode flags are off. The two flags can be on together, in
    ''' which case both the check toggle and CtrlUserBut run. In this array, only items 11 and 12
    ''' respond in either mode.
    ''' </summary>
    Public Sub Mn2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Mn2.Click
        Dim Index As Short = Mn2.GetIndex(eventSender)

        If (Not MnuDezine And Not BuildUserTool) Then
            ProgramMenu(Index)
        Else
            If (Index = 11 Or Index = 12) And MnuDezine Then
                Mn2(Index).Checked = Not Mn2(Index).Checked
            End If
            If (Index = 11 Or Index = 12) And BuildUserTool Then
                CtrlUserBut(Index, Mn2(Index).Text)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Same dispatch with no index restrictions: every item runs, toggles or is forwarded.
    ''' </summary>
    Public Sub Mn222_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Mn222.Click
        Dim Index As Short = Mn222.GetIndex(eventSender)

        If (Not MnuDezine And Not BuildUserTool) Then
            ProgramMenu(Index)
        Else
            If MnuDezine Then
                Mn222(Index).Checked = Not Mn222(Index).Checked
            End If
            If BuildUserTool Then
                CtrlUserBut(Index, Mn222(Index).Text)
            End If
        End If

    End Sub

    Public Sub Mn223_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Mn223.Click
        Dim Index As Short = Mn223.GetIndex(eventSender)

        If (Not MnuDezine And Not BuildUserTool) Then
            ProgramMenu(Index)
        Else
            If MnuDezine Then
                Mn223(Index).Checked = Not Mn223(Index).Checked
            End If
            If BuildUserTool Then
                CtrlUserBut(Index, Mn223(Index).Text)
            End If
        End If

    End Sub

    Public Sub Mn230_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Mn230.Click
        Dim Index As Short = Mn230.GetIndex(eventSender)

        If (Not MnuDezine And Not BuildUserTool) Then
            ProgramMenu(Index)
        Else
            If MnuDezine Then
                Mn230(Index).Checked = Not Mn230(Index).Checked
            End If
            If BuildUserTool Then
                CtrlUserBut(Index, Mn230(Index).Text)
            End If
        End If

    End Sub

    Public Sub Mn231_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Mn231.Click
        Dim Index As Short = Mn231.GetIndex(eventSender)

        If (Not MnuDezine And Not BuildUserTool) Then
            ProgramMenu(Index)
        Else
            If MnuDezine Then
                Mn231(Index).Checked = Not Mn231(Index).Checked
            End If
            If BuildUserTool Then
                CtrlUserBut(Index, Mn231(Index).Text)
            End If
        End If

    End Sub

    Public Sub Mn233_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Mn233.Click
        Dim Index As Short = Mn233.GetIndex(eventSender)

        If (Not MnuDezine And Not BuildUserTool) Then
            ProgramMenu(Index)
        Else
            If MnuDezine Then
                Mn233(Index).Checked = Not Mn233(Index).Checked
            End If
            If BuildUserTool Then
                CtrlUserBut(Index, Mn233(Index).Text)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Item 314 is never toggled in design mode, but it is still forwarded to CtrlUserBut when
    ''' building the toolbar.
    ''' </summary>
    Public Sub Mn4_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Mn4.Click
        Dim Index As Short = Mn4.GetIndex(eventSender)

        If (Not MnuDezine And Not BuildUserTool) Then
            ProgramMenu(Index)
        Else
            If Index <> 314 And MnuDezine Then
                Mn4(Index).Checked = Not Mn4(Index).Checked
            End If
            If BuildUserTool Then CtrlUserBut(Index, Mn4(Index).Text)

        End If
    End Sub

    Public Sub Mn41_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Mn41.Click
        Dim Index As Short = Mn41.GetIndex(eventSender)

        If (Not MnuDezine And Not BuildUserTool) Then
            ProgramMenu(Index)
        Else
            If MnuDezine Then
                Mn41(Index).Checked = Not Mn41(Index).Checked
            End If
            If BuildUserTool Then CtrlUserBut(Index, Mn41(Index).Text)

        End If
    End Sub

    ''' <summary>
    ''' Item 600 opens OikDt only after checking the company. With no Scomp, ErrMess 37 is shown.
    ''' Otherwise the company data for the year of Sdate is loaded, and a zero GlComp.Coikodom gives
    ''' ErrMess 36.
    ''' </summary>
    Public Sub Mn5_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Mn5.Click
        Dim Index As Short = Mn5.GetIndex(eventSender)

        If (Not MnuDezine And Not BuildUserTool) Then
            If Index = 600 Then
                If Scomp <> "" Then
                    LoadDtComp(Scomp, Year(Sdate))
                    If GlComp.Coikodom = 0 Then
                        ErrMess(36, "", "", 0)
                        Exit Sub
                    End If
                Else
                    ErrMess(37, "", "", 0)
                    Exit Sub
                End If

            End If
            ' Any index other than 600, for example 601, goes straight to ProgramMenu without the
            ' company check.
            If Index <> 600 Then
                ProgramMenu(Index)
            Else
                OikDt.MdiParent = Me
                OikDt.Show()
            End If
        Else
            ' Item 606 is ignored in both design modes.
            If Index <> 606 And MnuDezine Then
                Mn5(Index).Checked = Not Mn5(Index).Checked
            End If
            If Index <> 606 And BuildUserTool Then
                CtrlUserBut(Index, Mn5(Index).Text)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Item 610 takes part in normal mode only.
    ''' </summary>
    Public Sub Mn51_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Mn51.Click
        Dim Index As Short = Mn51.GetIndex(eventSender)

        If (Not MnuDezine And Not BuildUserTool) Then
            ProgramMenu(Index)
        Else
            If Index <> 610 And MnuDezine Then Mn51(Index).Checked = Not Mn51(Index).Checked
            If Index <> 610 And BuildUserTool Then CtrlUserBut(Index, Mn51(Index).Text)
        End If

    End Sub

    ''' <summary>
    ''' In design modes only items 613 to 616 respond; in normal mode every index goes to
    ''' ProgramMenu.
    ''' </summary>
    Public Sub Mn52_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Mn52.Click
        Dim Index As Short = Mn52.GetIndex(eventSender)

        If (Not MnuDezine And Not BuildUserTool) Then
            ProgramMenu(Index)
        Else
            If Index >= 613 And Index <= 616 And MnuDezine Then Mn52(Index).Checked = Not Mn52(Index).Checked
            If Index >= 613 And Index <= 616 And BuildUserTool Then CtrlUserBut(Index, Mn52(Index).Text)
        End If

    End Sub

    ''' <summary>
    ''' And binds tighter than Or, so 453 to 459 is read as one range. In normal mode, indexes up to
    ''' 405, 408, 409, 453 to 459 and 463 run, and others do nothing. Design modes accept a narrower
    ''' set: 401 and 404 run normally but can never be checked or forwarded.
    ''' </summary>
    Public Sub Mn6_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Mn6.Click
        Dim Index As Short = Mn6.GetIndex(eventSender)

        If (Not MnuDezine And Not BuildUserTool) Then
            If Index <= 405 Or Index = 408 Or Index = 409 Or Index >= 453 And Index <= 459 Or Index = 463 Then
                ProgramMenu(Index)
            End If
        Else
            If (Index = 402 Or Index = 403 Or Index = 405 Or Index = 408 Or Index = 409 Or (Index >= 453 And Index <= 459) Or Index = 463) And MnuDezine Then
                Mn6(Index).Checked = Not Mn6(Index).Checked
            End If
            If (Index = 402 Or Index = 403 Or Index = 405 Or Index = 408 Or Index = 409 Or (Index >= 453 And Index <= 459) Or Index = 463) And BuildUserTool Then
                CtrlUserBut(Index, Mn6(Index).Text)
            End If
        End If

    End Sub

    Public Sub Mn61_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Mn61.Click
        Dim Index As Short = Mn61.GetIndex(eventSender)

        If (Not MnuDezine And Not BuildUserTool) Then
            ProgramMenu(Index)
        Else
            If MnuDezine Then
                Mn61(Index).Checked = Not Mn61(Index).Checked
            End If
            If BuildUserTool Then
                CtrlUserBut(Index, Mn61(Index).Text)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Errors other than number 387 are shown in a critical message box, and execution then
    ''' continues with the next statement.
    ''' </summary>
    Public Sub Mn62_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Mn62.Click
        Dim Index As Short = Mn62.GetIndex(eventSender)

        On Error GoTo ErrIn
        If (Not MnuDezine And Not BuildUserTool) Then
            Select Case Index
                Case 514
                    ' Ends every process matching TEAMVIEWER*, with its child processes, before
                    ' starting A_Remote.exe from the application folder.
                    Shell("TASKKILL /IM TEAMVIEWER* /T /F", AppWinStyle.MinimizedFocus)
                    Shell(My.Application.Info.DirectoryPath & "\A_Remote.Exe", AppWinStyle.Hide)
                Case 515
                    NotifyUs()
                    ' When the version check succeeds, liveupd.exe is started hidden and End stops
                    ' this program at once.
                    If IntVersionCheck() Then
                        Shell(My.Application.Info.DirectoryPath & "\liveupd.exe", AppWinStyle.Hide)
                        End
                    End If
                ' Index 516 also reaches ProgramMenu here before the toggle below.
                Case Else
                    ProgramMenu(Index)
            End Select
        Else
            If MnuDezine Then
                Mn62(Index).Checked = Not Mn62(Index).Checked
            End If
            If Index <> 516 And BuildUserTool Then
                CtrlUserBut(Index, Mn62(Index).Text)
            End If
        End If

        ' Runs in every mode: each click on 516 flips BuildUserTool. The UserBut window stays
        ' visible while building, or when it already holds tools.
        If Index = 516 Then
            BuildUserTool = Not BuildUserTool
            UserBut.Visible = BuildUserTool Or UserBut.UserTools.Items.Count > 0
        End If
        GoTo ErrOut
ErrIn:
        If Err.Number <> 387 Then
            MsgBox(Err.Number & " " & Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ !!!")
        End If
        Resume Next
ErrOut:
        On Error GoTo 0

    End Sub

    ''' <summary>
    ''' If the sender is MainMnu11 itself, the handler returns. For any other sender, characters 3
    ''' to 5 of its name become the index: a name "Mn412..." gives 412. That index is stored in
    ''' PopSelected before IntWelberex opens modally. A non-numeric slice raises an error, which
    ''' this handler does not catch.
    ''' </summary>
    Public Sub MainMnu11_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles MainMnu11.Click
        Dim Index As Short
        Dim MnuPar As ToolStripMenuItem = eventSender

        If eventSender.name = "MainMnu11" Then
            Exit Sub
        End If
        Index = Mid$(MnuPar.Name, 3, 3)
        PopSelected = Index
        IntWelberex.ShowDialog()
    End Sub

    ''' <summary>
    ''' Same as MainMnu11_Click for senders other than MainMnu12 itself.
    ''' </summary>
    Public Sub MainMnu12_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles MainMnu12.Click
        Dim Index As Short
        Dim MnuPar As ToolStripMenuItem = eventSender

        If eventSender.name = "MainMnu12" Then
            Exit Sub
        End If
        Index = Mid$(MnuPar.Name, 3, 3)
        PopSelected = Index
        IntWelberex.ShowDialog()
    End Sub

    ''' <summary>
    ''' Same as MainMnu11_Click for senders other than MainMnu13 itself.
    ''' </summary>
    Public Sub MainMnu13_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles MainMnu13.Click
        Dim Index As Short
        Dim MnuPar As ToolStripMenuItem = eventSender

        If eventSender.name = "MainMnu13" Then
            Exit Sub
        End If
        Index = Mid$(MnuPar.Name, 3, 3)
        PopSelected = Index
        IntWelberex.ShowDialog()
    End Sub

    ''' <summary>
    ''' Only the EXO entry has an effect here: it calls Exodos.
    ''' </summary>
    Public Sub MainMnu_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MainMnuArray.Click
        Dim Index As Short = MainMnuArray.GetIndex(eventSender)

        Select Case Index
            Case MainMnuEnum.AnAgop
            Case MainMnuEnum.PolPr
            Case MainMnuEnum.Maps_
            Case MainMnuEnum.Stat
        End Select

        If Index = MainMnuEnum.EXO Then Exodos()

    End Sub

    ''' <summary>
    ''' Items 101, 102, 104 and 111 open their forms directly as MDI children, and 104 also sets its
    ''' Mload flag. In design mode every item can be checked, but these four are never forwarded to
    ''' CtrlUserBut.
    ''' </summary>
    Public Sub Mn1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Mn1.Click
        Dim Index As Short = Mn1.GetIndex(eventSender)

        If (Not MnuDezine And Not BuildUserTool) Then
            Select Case Index
                Case 101
                    YpolMis.MdiParent = Me
                    YpolMis.Show()
                Case 102
                    KinDt.MdiParent = Me
                    KinDt.Show()
                Case 104
                    Mload(Modules.ErgSrch) = True
                    ErgSrch.MdiParent = Me
                    ErgSrch.Show()
                Case 111
                    LbCompSrch.MdiParent = Me
                    LbCompSrch.Show()

                Case Else
                    ProgramMenu(Index)
            End Select

        Else
            If MnuDezine Then Mn1(Index).Checked = Not Mn1(Index).Checked
            If (Index <> 101 And Index <> 102 And Index <> 104 And Index <> 111 And BuildUserTool) Then
                CtrlUserBut(Index, Mn1(Index).Text)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Items 225, 226, 227 and 230 take part in normal mode only.
    ''' </summary>
    Public Sub Mn22_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Mn22.Click
        Dim Index As Short = Mn22.GetIndex(eventSender)

        If (Not MnuDezine And Not BuildUserTool) Then
            ProgramMenu(Index)
        Else
            If Index <> 225 And Index <> 226 And Index <> 227 And Index <> 230 And MnuDezine Then Mn22(Index).Checked = Not Mn22(Index).Checked
            If Index <> 225 And Index <> 226 And Index <> 227 And Index <> 230 And BuildUserTool _
                Then CtrlUserBut(Index, Mn22(Index).Text)
        End If


    End Sub

    ''' <summary>
    ''' Items 238 to 240 take part in normal mode only.
    ''' </summary>
    Public Sub Mn23_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Mn23.Click
        Dim Index As Short = Mn23.GetIndex(eventSender)

        If (Not MnuDezine And Not BuildUserTool) Then
            ProgramMenu(Index)
        Else

            If Index <> 238 And Index <> 239 And Index <> 240 And MnuDezine Then Mn23(Index).Checked = Not Mn23(Index).Checked
            If Index <> 238 And Index <> 239 And Index <> 240 And BuildUserTool _
                Then CtrlUserBut(Index, Mn23(Index).Text)
        End If


    End Sub

    ''' <summary>
    ''' Item 448 cannot be checked in design mode, but it is still forwarded when building the
    ''' toolbar.
    ''' </summary>
    Public Sub Mn232_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Mn232.Click
        Dim Index As Short = Mn232.GetIndex(eventSender)

        If (Not MnuDezine And Not BuildUserTool) Then
            ProgramMenu(Index)
        Else

            If Index <> 448 And MnuDezine Then Mn232(Index).Checked = Not Mn232(Index).Checked
            If BuildUserTool Then CtrlUserBut(Index, Mn232(Index).Text)
        End If

    End Sub

    Public Sub Mn24_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Mn24.Click
        Dim Index As Short = Mn24.GetIndex(eventSender)

        If (Not MnuDezine And Not BuildUserTool) Then
            ProgramMenu(Index)
        Else
            If MnuDezine Then Mn24(Index).Checked = Not Mn24(Index).Checked
            If BuildUserTool Then CtrlUserBut(Index, Mn24(Index).Text)
        End If

    End Sub

    Public Sub Mn63_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Mn63.Click
        Dim Index As Short = Mn63.GetIndex(eventSender)

        If (Not MnuDezine And Not BuildUserTool) Then
            ProgramMenu(Index)
        Else
            If MnuDezine Then
                Mn63(Index).Checked = Not Mn63(Index).Checked
            End If
            If BuildUserTool Then
                CtrlUserBut(Index, Mn63(Index).Text)
            End If
        End If


    End Sub

    Public Sub Mn224_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Mn224.Click
        Dim Index As Short = Mn224.GetIndex(eventSender)

        If (Not MnuDezine And Not BuildUserTool) Then
            ProgramMenu(Index)
        Else
            If MnuDezine Then
                Mn224(Index).Checked = Not Mn224(Index).Checked
            End If
            If BuildUserTool Then
                CtrlUserBut(Index, Mn224(Index).Text)
            End If
        End If

    End Sub

    Public Sub Mn225_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Mn225.Click
        Dim Index As Short = Mn225.GetIndex(eventSender)

        If (Not MnuDezine And Not BuildUserTool) Then
            ProgramMenu(Index)
        Else
            If MnuDezine Then
                Mn225(Index).Checked = Not Mn225(Index).Checked
            End If
            If BuildUserTool Then
                CtrlUserBut(Index, Mn225(Index).Text)
            End If
        End If

    End Sub

    Public Sub Mn64_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Mn64.Click
        Dim Index As Short = Mn64.GetIndex(eventSender)

        If (Not MnuDezine And Not BuildUserTool) Then
            ProgramMenu(Index)
        Else
            If MnuDezine Then
                Mn64(Index).Checked = Not Mn64(Index).Checked
            End If
            If BuildUserTool Then
                CtrlUserBut(Index, Mn64(Index).Text)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Normal mode requires a selected company; without Scomp, ErrMess 37 is shown and nothing
    ''' opens. Item 700 opens TmimaSrch directly after setting its Mload flag, and it is excluded
    ''' from both design modes.
    ''' </summary>
    Public Sub Mn7_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Mn7.Click
        Dim Index As Short = Mn7.GetIndex(eventSender)

        If (Not MnuDezine And Not BuildUserTool) Then
            If Scomp = "" Then
                ErrMess(37, "", "", 0)
            Else
                If Index <> 700 Then
                    ProgramMenu(Index)
                Else
                    Mload(Modules.TmimaSrch) = True
                    TmimaSrch.MdiParent = Me
                    TmimaSrch.Show()
                End If
            End If
        Else

            If Index <> 700 And MnuDezine Then Mn7(Index).Checked = Not Mn7(Index).Checked
            If Index <> 700 And BuildUserTool _
                Then CtrlUserBut(Index, Mn7(Index).Text)
        End If

    End Sub

    ''' <summary>
    ''' Every item needs a selected company in normal mode; otherwise ErrMess 37 is shown.
    ''' </summary>
    Public Sub Mn72_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Mn72.Click
        Dim Index As Short = Mn72.GetIndex(eventSender)

        If (Not MnuDezine And Not BuildUserTool) Then
            If Scomp = "" Then
                ErrMess(37, "", "", 0)
            Else
                ProgramMenu(Index)
            End If
        Else
            If MnuDezine Then
                Mn72(Index).Checked = Not Mn72(Index).Checked
            End If
            If BuildUserTool Then
                CtrlUserBut(Index, Mn72(Index).Text)
            End If
        End If

    End Sub
End Class
