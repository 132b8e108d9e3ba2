' Code-behind for the company search form: a grid over an ADO recordset of companies joined to
' their extra details, which can be sorted three ways and filtered by active status. The sort
' index CompSrt and the filter EnergComp are shared state, and the recordset is reopened whenever
' either changes. The Activated event rebuilds the grid when Reload is set, and Load sets Reload
' so the first activation fills it. Keyboard, right-click menu and F-keys all send the user to the
' same add, change, delete, copy, print and exit routines.
Imports Microsoft.VisualBasic.Compatibility.VB6

Partial Public Class LbCompSrch
    Inherits System.Windows.Forms.Form
    Private Sub Eisagogh()
        Dim Count1 As Integer
        ' Runs only when the last five characters of Appl.SerialNo are between 55000 and 55999 and
        ' Scomp is not empty; in that case, with two or more Company rows it shows message 140 and
        ' jumps past the opening of the detail form.
        If Val(Strings.Right(Appl.SerialNo, 5)) >= 55000 And Val(Strings.Right(Appl.SerialNo, 5)) <= 55999 And Scomp <> "" Then
            Count1 = 0
            Rslt.Open("Select Count(*) From Company", MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
            If Not IsDBNull(Rslt.Fields(0).Value) Then Count1 = Rslt.Fields(0).Value
            Rslt.Close()
            If Count1 >= 2 Then ErrMess(140, "", "", 0) : GoTo 100
        End If
        ' Ergasia(0) = 1 marks a detail form as open, so FormClosing knows to close LbCompDt too.
        Ergasia(0) = 1 : Gcode(0) = ""
        LbCompDt.MdiParent = Main
        LbCompDt.Show()
100:
    End Sub
    Private Sub Energ_CheckStateChanged(sender As Object, e As EventArgs) Handles Energ.CheckStateChanged
        ' Skipped until the first activation, so assigning Energ.CheckState inside Activated does
        ' not trigger a requery.
        If Not HasFormBeenActivatedOnce Then Exit Sub
        SrchTxt.Focus()
        If Energ.CheckState = CheckState.Checked Then
            Energ.Text = "Ενεργές"
        Else
            Energ.Text = "Ολες"
        End If
        ' EnergComp is used directly in "Cactive>=": Checked (1) lists rows with Cactive>=1, and
        ' Unchecked (0) lists every row.
        If EnergComp = Energ.CheckState Then Exit Sub
        EnergComp = Energ.CheckState
        ' 3 matches no sort case, so the equality check in IdxComp_SelectedIndexChanged fails and
        ' the recordset is reopened with the new filter instead of exiting early.
        CompSrt = 3
        IdxComp_SelectedIndexChanged(IdxComp, New System.EventArgs())
    End Sub

    Private Sub ForAll_Click(
        ByVal sender As Object,
        ByVal e As EventArgs)

        ' Activates the form only when the clicked control's name does not start with "Find" and
        ' it is not a Button.
        If Strings.Left(sender.Name, 4) <> "Find" And TypeOf sender IsNot Button Then Activate()

    End Sub
    Private Sub LbCompSrch_Click(sender As Object, e As EventArgs) Handles Me.Click
        Activate()
    End Sub
    Private Sub LbCompSrch_Load(eventSender As Object, eventArgs As EventArgs) Handles MyBase.Load
        Dim controls As New List(Of Control)
        ' Walks the tab order from the form, collecting every control, so one shared Click handler
        ' can be attached to each.
        Dim ctrl As Control = GetNextControl(Me, True)
        controls.Add(ctrl)

        Do Until ctrl Is Nothing
            ctrl = GetNextControl(ctrl, True)
            If ctrl IsNot Nothing Then controls.Add(ctrl)
        Loop

        For Each ctrl In controls
            AddHandler ctrl.Click, AddressOf ForAll_Click
        Next ctrl

        FindNextWind(True, Pos)
        ' When FindNextWind leaves Pos at 255 the form is centred in the main client area;
        ' otherwise it takes its stored position, converted from twips to pixels.
        If Pos = 255 Then
            Left = (MainClWid - Width) / 2
            Top = (MainClHei - Height) / 2
        Else
            Left = TwipsToPixelsX(WinPos(0, Pos).Left)
            Top = TwipsToPixelsY(WinPos(0, Pos).Top)
        End If
        FixColors(Me)
        LoadImages(Me, ImgLst, Tools)
        SrchTxt.AutoSize = False
        SrchTxt.Height = 20
        SrchTxt.BorderStyle = BorderStyle.FixedSingle
        ' Makes the first Activated event open the recordset and fill the grid.
        Reload = True
        Ergasia(0) = 0
        ' RecNos has one bookmark per visible grid row, 0 to 13 for rows 1 to 14.
        For I = 0 To 13
            RecNos(I) = 0
        Next
        WebBr.Silent = True
    End Sub
    Private Sub LbCompSrch_FormClosing(eventSender As Object, eventArgs As FormClosingEventArgs) Handles Me.FormClosing
        ' Stored position reset is skipped when no window slot was assigned.
        If Pos = 255 Then GoTo 100
        WinPos(0, Pos).Top = 0
        WinPos(0, Pos).Left = 0
100:    AdoRslt.Close() : AdoRslt = Nothing
        If Ergasia(0) <> 0 Then LbCompDt.Close()
        If Rslt.State = ADODB.ObjectStateEnum.adStateOpen Then Rslt.Close()
    End Sub
    Private Sub LbCompSrch_Activated(eventSender As Object, eventArgs As EventArgs) Handles Me.Activated
        If WindowState = FormWindowState.Minimized Then Exit Sub
        On Error GoTo ErR01
        HasFormBeenActivatedOnce = True
        ' Reload is forced back to True at the end, so every activation after the first requeries
        ' as well.
        If Reload Then
            AdoRslt.Close()
            Select Case CompSrt
                Case 0
                    ' This column list includes CkadEfor, which the queries in
                    ' IdxComp_SelectedIndexChanged do not.
                    AdoRslt.Open("Select Company.Ccode,Cepon,CikaCode,CikaPass,Cactive,ClockEtos,ClockMon,CafmTayf,Codos,Cpolh,Ctk,Cthlef,Yepon,Yonoma,Cmemo,Camt,CtaxisCode,CtaxisPass,SepeUser,SepePass,CkadEfor From Company Left Outer Join CompRest On Company.Ccode=CompRest.Ccode Where Cactive>=" & EnergComp & " Order By Company.Ccode", MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
                Case 1
                    AdoRslt.Open("Select Company.Ccode,Cepon,CikaCode,CikaPass,Cactive,ClockEtos,ClockMon,CafmTayf,Codos,Cpolh,Ctk,Cthlef,Yepon,Yonoma,Cmemo,Camt,CtaxisCode,CtaxisPass,SepeUser,SepePass,CkadEfor From Company Left Outer Join CompRest On Company.Ccode=CompRest.Ccode Where Cactive>=" & EnergComp & " Order By Cepon", MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
                Case 2
                    AdoRslt.Open("Select Company.Ccode,Cepon,CikaCode,CikaPass,Cactive,ClockEtos,ClockMon,CafmTayf,Codos,Cpolh,Ctk,Cthlef,Yepon,Yonoma,Cmemo,Camt,CtaxisCode,CtaxisPass,SepeUser,SepePass,CkadEfor From Company Left Outer Join CompRest On Company.Ccode=CompRest.Ccode Where Cactive>=" & EnergComp & " Order By Left(Camt,24)", MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
            End Select
            SrchTxt.Text = ""
            ' After a change or copy (Ergasia 2 or 3), returns the recordset to the bookmark saved
            ' for the selected grid row before the grid is redrawn.
            If Ergasia(0) = 2 Or Ergasia(0) = 3 Then AdoRslt.Bookmark = RecNos(Grd.Row - 1)
            FixGrd()
        End If
        Reload = True
        IdxComp.SelectedIndex = CompSrt
        Energ.CheckState = EnergComp
        If Not LogOut Then SrchTxt.Focus()
        On Error GoTo 0
        Exit Sub
' For that one error code the cursor moves to the last record if any exist; every error then
' resumes at the next statement.
ErR01:  If Err.Number = -2147217906 Then
            If AdoRslt.RecordCount > 0 Then AdoRslt.MoveLast()
        End If
        Resume Next
    End Sub
    Private Sub LbCompSrch_KeyDown(eventSender As Object, eventArgs As KeyEventArgs) Handles Me.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        ' Dividing KeyData by &H10000 leaves the modifier bits: Shift gives 1, Ctrl 2, Alt 4, so
        ' 145 handles Ctrl+P.
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        If Shift = 0 Then
            Select Case KeyCode
                Case System.Windows.Forms.Keys.Return : eventArgs.Handled = True : Epilogh()
                Case System.Windows.Forms.Keys.Escape : eventArgs.Handled = True : Scomp = "" : Gcode(0) = "" : Exodos()
                Case System.Windows.Forms.Keys.Up : eventArgs.Handled = True
                    ' At the top row the grid stays on row 1 and PrevRec scrolls the data; at row
                    ' 14 NextRec scrolls instead, so the 14-row window moves over the recordset.
                    If Grd.Row > 1 Then
                        Grd.Row = Grd.Row - 1 : Grd.RowSel = Grd.Row
                    Else
                        Grd.Row = 1 : Grd.RowSel = Grd.Row : PrevRec()
                    End If
                    ' Keeps columns 0 to 4 selected so the whole row stays highlighted.
                    Grd.Col = 0 : Grd.ColSel = 4
                Case System.Windows.Forms.Keys.Down : eventArgs.Handled = True
                    If Grd.Row < 14 Then
                        Grd.Row = Grd.Row + 1 : Grd.RowSel = Grd.Row
                    Else
                        NextRec() : Grd.Row = 14 : Grd.RowSel = Grd.Row
                    End If
                    Grd.Col = 0 : Grd.ColSel = 4
                Case System.Windows.Forms.Keys.PageUp : eventArgs.Handled = True : PrevPage()
                Case System.Windows.Forms.Keys.PageDown : eventArgs.Handled = True : NextPage()
                Case System.Windows.Forms.Keys.F2 : eventArgs.Handled = True : Delete()
                Case System.Windows.Forms.Keys.F4 : eventArgs.Handled = True : Metabolh()
                Case System.Windows.Forms.Keys.F5 : eventArgs.Handled = True : Antigrafh()
                Case System.Windows.Forms.Keys.F6 : eventArgs.Handled = True : Eisagogh()
                Case System.Windows.Forms.Keys.F7 : eventArgs.Handled = True : PrtData()
            End Select
        End If
        If Shift = 2 And KeyCode = System.Windows.Forms.Keys.P Then PrtData()
    End Sub
    Private Sub Grd_MouseUpEvent(
    eventSender As Object,
    eventArgs As AxMSFlexGridLib.DMSFlexGridEvents_MouseUpEvent) Handles Grd.MouseUpEvent

        Dim Button As Short = eventArgs.button
        ' Right button only; PopSelected follows the order of the items in PopStr, 1 to 6.
        If Button = 2 Then
            PopStr =
     "Εισαγωγή|" _
    & "Μεταβολή|" _
    & "Διαγραφή|" _
    & "Εκτύπωση|" _
    & "Αντιγραφή|" _
    & "Εξοδος|"
            LbPopUp.ShowDialog()

            Select Case PopSelected
                Case 1 : Eisagogh()
                Case 2 : Metabolh()
                Case 3 : Delete()
                Case 4 : PrtData()
                Case 5 : Antigrafh()
                Case 6 : Scomp = "" : Gcode(0) = "" : Exodos()
            End Select
        End If
    End Sub
    Private Sub IdxComp_SelectedIndexChanged(eventSender As Object, eventArgs As EventArgs) Handles IdxComp.SelectedIndexChanged
        On Error GoTo ErR01
        ' Exits when the sort is unchanged; Energ_CheckStateChanged forces past this by setting
        ' CompSrt to 3 first.
        If CompSrt = IdxComp.SelectedIndex Then Exit Sub
        CompSrt = IdxComp.SelectedIndex
        AdoRslt.Close()
        Select Case CompSrt
            Case 0
                AdoRslt.Open("Select Company.Ccode,Cepon,CikaCode,CikaPass,Cactive,ClockEtos,ClockMon,CafmTayf,Codos,Cpolh,Ctk,Cthlef,Yepon,Yonoma,Cmemo,Camt,CtaxisCode,CtaxisPass,SepeUser,SepePass From Company Left Outer Join CompRest On Company.Ccode=CompRest.Ccode Where Cactive>=" & EnergComp & " Order By Company.Ccode", MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
                ' The search label follows the sort key, so the text typed in SrchTxt is matched
                ' against the sorted column.
                Lbl(0).Text = "Κωδικός:"
            Case 1
                AdoRslt.Open("Select Company.Ccode,Cepon,CikaCode,CikaPass,Cactive,ClockEtos,ClockMon,CafmTayf,Codos,Cpolh,Ctk,Cthlef,Yepon,Yonoma,Cmemo,Camt,CtaxisCode,CtaxisPass,SepeUser,SepePass From Company Left Outer Join CompRest On Company.Ccode=CompRest.Ccode Where Cactive>=" & EnergComp & " Order By Cepon", MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
                Lbl(0).Text = "Επωνυμία:"
            Case 2
                AdoRslt.Open("Select Company.Ccode,Cepon,CikaCode,CikaPass,Cactive,ClockEtos,ClockMon,CafmTayf,Codos,Cpolh,Ctk,Cthlef,Yepon,Yonoma,Cmemo,Camt,CtaxisCode,CtaxisPass,SepeUser,SepePass From Company Left Outer Join CompRest On Company.Ccode=CompRest.Ccode Where Cactive>=" & EnergComp & " Order By Left(Camt,24)", MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
                Lbl(0).Text = "Α.Μ.ΙΚΑ:"
        End Select
        FixGrd()
        SrchTxt.Text = ""
        SrchTxt.Focus()
        Exit Sub
' Any error, including closing a recordset that is not open, is ignored and execution resumes at
' the next statement.
ErR01:  Resume Next
    End Sub
End Class
