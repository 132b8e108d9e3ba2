' A form for one company code that lists qualifying Ergaz rows for picking in Lbscroll, prints
' them through Lbprint, and inserts or deletes Dtype 1 rows in ErgEnerg for the HmDat0–HmDat1
' period. Epilbut_Click, PrtErg and UpdErg run queries with the same filters and the same Order By
' Eepon, so position N in ScrStr refers to the same employee in all three. KeyDown stores the last
' key in KeyPr, and Activated reads it when the form regains focus, for example after LbCompSrch
' closes. RstRslt is shared by Epilbut_Click and UpdErg, and each closes it before returning.
Imports ADODB
Imports Microsoft.VisualBasic.Compatibility
Public Class SynErg

    ''' <summary>
    ''' Opened and closed again on each use by Epilbut_Click and UpdErg; it must be closed before it
    ''' is reopened, because ADO raises an error when Open is called on an open Recordset.
    ''' </summary>
    Dim RstRslt As New Recordset
    ''' <summary>
    ''' Last key code stored by SynErg_KeyDown; it is 0 after Enter, Up, Down or F10, after Load and
    ''' after PrtErg, and F4 after Epilbut_Click. Activated focuses Ccode on 0 and reads Gcode(0) on
    ''' F3.
    ''' </summary>
    Dim KeyPr As Short

    ''' <summary>
    ''' Filled by CountCtrls at load and passed to the Lbmodule navigation routines.
    ''' </summary>
    Dim FldCnt As Short

    Dim Sql As String
    ''' <summary>
    ''' 1-based row position in the current query, used to read the matching character of ScrStr.
    ''' </summary>
    Dim RowNo As Integer

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
        ' The form is placed inside Main, and Main is shown so the child has a visible parent.
        Me.MdiParent = Main
        Main.Show()
    End Sub

    Private Sub Cal_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Cal.Click
        ' Cal is a control array; after the modal Lbcalendar closes, Wdate goes to HmDat0 for
        ' index 0 and to HmDat1 for index 1.
        Dim Index As Short = Cal.GetIndex(eventSender)
        Lbcalendar.ShowDialog()
        Select Case Index
            Case 0
                HmDat0.Text = Wdate
            Case 1
                HmDat1.Text = Wdate
        End Select
    End Sub

    Private Sub DelBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DelBut.Click
        'Delete the cooperation dates of the company's employees

        If Trim(Ccode.Text) = "" Or Trim(HmDat0.Text) = "" Then Exit Sub
        ' Nothing is deleted unless the user answers Yes.
        If MsgBox("Το πρόγραμμα θα διαγράψει τις ημερομηνίες συνεργασίας των εργαζόμένων της επιλεγμένης εταιρείας της " & HmDat0.Text & ".", MsgBoxStyle.YesNo Or MsgBoxStyle.Information, "ΠΡΟΣΟΧΗ") = MsgBoxResult.Yes Then
            ' Removes only Dtype 1 rows whose start date equals HmDat0 rewritten as yyyyMMdd;
            ' single quotes in the code are doubled so the SQL literal stays intact.
            MisCon.Execute("Delete From ErgEnerg Where Ccode='" & Replace(Trim(Ccode.Text), "'", "''") & "' And Dapenerg='" & Format(CDate(HmDat0.Text), "yyyyMMdd") & "' And Dtype=1")
            ErrMess(27, "", "", 0)
        End If
    End Sub

    Private Sub Posost_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Posost.Enter
        eventSender.Selectionstart = 0
        eventSender.SelectionLength = eventSender.MaxLength
    End Sub

    Private Sub Posost_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Posost.Leave
        ' Any value above 50 is reset to the default. UpdErg later stores this value times 100, so
        ' under a comma-decimal culture 12,50 becomes 1250.
        FixNumTxt(Posost, 2, False)
        If CDbl(Posost.Text) > 50 Then Posost.Text = "0,00"
    End Sub

    Private Sub HmDat_Enter(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles HmDat0.Enter, HmDat1.Enter
        eventSender.Selectionstart = 0
        eventSender.SelectionLength = eventSender.MaxLength
    End Sub

    Private Sub HmDat_Leave(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles HmDat0.Leave, HmDat1.Leave
        Dim Temp As String
        Temp = Trim(eventSender.Text)
        ' Text that FixDate rejects is cleared, so each date box holds either nothing or text
        ' FixDate accepted.
        If Temp <> "" And Not FixDate(Temp) Then Temp = ""
        eventSender.Text = Temp
    End Sub

    Private Sub Ccode_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ccode.Leave

        Dim Rs As New Recordset

        If Trim(Ccode.Text) = "" Then
            Cepon.Text = ""
        Else
            ' A keyset cursor returns a real RecordCount, whereas a forward-only cursor reports
            ' -1. An unknown code clears both boxes.
            Rs.Open("Select Cepon From Company Where Ccode='" & Replace(Trim(Ccode.Text), "'", "''") & "'", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
            If Rs.RecordCount > 0 Then
                Cepon.Text = Rs.Fields(0).Value
            Else
                Ccode.Text = ""
                Cepon.Text = ""
            End If
            Rs.Close()
            Rs = Nothing
        End If
    End Sub

    Private Sub Epilbut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles EpilBut.Click

        Dim LX As Short
        Dim LY As Short
        Dim Temp As String

        Dim ArrTmp(1) As String

        'Setting the Employees Names and Dates for Scroll Selection List
        Temp = ""
        ' The subquery takes the newest Dtype 1 Dapenerg whose yyyyMM part is not before Sdate's
        ' month. Comparing fixed-width yyyyMM strings orders them the same way as the dates. Only
        ' employees with an ErgDates row that has a blank Dapol, or a Dapol month from Sdate on,
        ' are listed.
        Sql = "Select Eepon,Eonoma,(Select Top 1 Dapenerg From ErgEnerg Where ErgEnerg.Ccode=Ergaz.Ccode And ErgEnerg.Ecode=Ergaz.Ecode And Left(Dapenerg,6)>='" & Format(Sdate, "yyyyMM") & "' And Dtype=1 Order By Dapenerg DESC) From Ergaz Where Efull=1 And Eplhres=1 And Rtrim(EtamCod)<>'' And EypalOrom<=3 And Ccode='" & Replace(Trim(Ccode.Text), "'", "''") & "' And Exists (Select Dapol From ErgDates Where ErgDates.Ccode=Ergaz.Ccode And ErgDates.Ecode=Ergaz.Ecode And (Rtrim(Dapol)='' Or Left(Dapol,6)>='" & Format(Sdate, "yyyyMM") & "')) Order By Eepon"
        ' A static cursor is used so RecordCount is valid before the loop.
        RstRslt.Open(Sql, MisCon, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockReadOnly)
        If RstRslt.RecordCount > 0 Then
            RstRslt.MoveFirst()
            Do
                If Not IsDBNull(RstRslt.Fields(2).Value) Then
                    ' Dapenerg is stored as yyyyMMdd; characters 7–8, 5–6 and 1–4 give the day,
                    ' month and year, shown as dd/MM/yyyy. Each entry ends with "|".
                    Temp = Temp & Trim(RstRslt.Fields(0).Value) & " " & Trim(RstRslt.Fields(1).Value) & " " & Mid(RstRslt.Fields(2).Value, 7, 2) & "/" & Mid(RstRslt.Fields(2).Value, 5, 2) & "/" & Mid(RstRslt.Fields(2).Value, 1, 4) & "|"
                Else
                    Temp = Temp & Trim(RstRslt.Fields(0).Value) & " " & Trim(RstRslt.Fields(1).Value) & "|"
                End If
                RstRslt.MoveNext()
            Loop While Not RstRslt.EOF
        End If

        ' Closed here so that UpdErg or a later selection can reopen the shared recordset.
        RstRslt.Close()
        If Temp <> "" Then
            'Call Lbscroll dialog
            Lbscroll.MdiParent = Main
            Lbscroll.Show()
            ' Centres the dialog in Main's client area; assigning the division result to Short
            ' rounds it.
            LX = (MainClWid - Lbscroll.Width) / 2
            LY = (MainClHei - Lbscroll.Height) / 2
            Lbscroll.InitScroll(LX, LY, "Επιλογή Εργαζομένων", Temp, True)
        End If
        ' Activated acts only on 0 (focus Ccode) or Keys.F3, so returning from
        ' Lbscroll does neither.
        KeyPr = Keys.F4

    End Sub

    Private Sub SynErg_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        RstRslt = Nothing
        CompSel = True  ' a Variable in Module to alert the other windows
    End Sub


    Private Sub Exodos()
        Me.Close()
    End Sub

    Private Sub Find_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Find.Click
        Ccode.Focus()
        ' Focus goes to Ccode first, then the F3 branch of KeyDown opens LbCompSrch. That branch
        ' leaves KeyCode unchanged, so KeyPr becomes F3.
        SynErg_KeyDown(Me, New System.Windows.Forms.KeyEventArgs(Keys.F3))
    End Sub


    Private Sub SynErg_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
        ' A minimized form skips the focus logic.
        If Me.WindowState = FormWindowState.Minimized Then Exit Sub
        ' KeyDown stored Keys.F3 after opening LbCompSrch, so on reactivation the
        ' chosen code is taken from Gcode(0).
        If KeyPr = Keys.F3 Then
            If Trim(Gcode(0)) <> "" Then
                Ccode.Text = Trim(Gcode(0))    'Company Code Transfer from LbCompSrch
                Ccode_Leave(Ccode, New System.EventArgs())
            End If
            HmDat0.Focus()
        End If
        If KeyPr = 0 Then Ccode.Focus()
    End Sub

    Private Sub ForAll_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Tmp As Control
        Tmp = sender
        ' Clicks on controls other than Buttons, whose names do not start with "Find", bring this
        ' form to the front.
        If Strings.Left(sender.Name, 4) <> "Find" And Not TypeOf sender Is Button Then Activate()
    End Sub

    Private Sub Frm_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Click
        Call Activate()
    End Sub

    Private Sub SynErg_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' Activate the click event for all the controls in the form
        Dim cc As New List(Of System.Windows.Forms.Control)
        Dim Ctrl As System.Windows.Forms.Control
        ' GetNextControl walks the tab order, including nested controls, starting from the form
        ' itself.
        Ctrl = Me.GetNextControl(Me, True)
        cc.Add(Ctrl)
        Do Until Ctrl Is Nothing
            Ctrl = Me.GetNextControl(Ctrl, True)

            If Not Ctrl Is Nothing Then
                cc.Add(Ctrl)
            End If
        Loop

        For Each lbl As System.Windows.Forms.Control In cc
            AddHandler lbl.Click, New System.EventHandler(AddressOf ForAll_Click)
        Next

        ' Places the form at a fixed offset given in twips and converted to pixels.
        Me.Top = VB6.TwipsToPixelsY(150)
        Me.Left = VB6.TwipsToPixelsX(160)

        ' KeyPr 0 makes the first Activated focus Ccode. An empty ScrStr makes UpdErg treat every
        ' row as selected and PrtErg print every row as selected.
        KeyPr = 0
        CompSel = False
        ScrStr = ""
        FixColors(Me)
        CountCtrls(Me, FldCnt)
        If Scomp <> "" Then  'Call to Ccode with initially selected Compcode from Main
            Ccode.Text = Scomp
            Ccode_Leave(Ccode, New System.EventArgs())
        End If
        Warn1.BackColor = ColorTranslator.FromHtml("&H80FFFF")
        ' Default percentage; see Posost_Leave for the upper limit.
        Posost.Text = "0,00"

    End Sub

    Private Sub SynErg_KeyDown(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown

        Dim KeyCode As Short = eventArgs.KeyCode
        ' Modifier flags sit above the low 16 bits of KeyData, so the quotient is 0 only when no
        ' Shift, Ctrl or Alt key is held; keys pressed with a modifier are ignored.
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        If Shift = 0 Then
            Select Case KeyCode
                Case System.Windows.Forms.Keys.Enter
                    eventArgs.Handled = True
                    ' Enter and Down both call Lbmodule.KeyDown; the tab index of the active
                    ' control is passed as the starting point.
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
                Case System.Windows.Forms.Keys.Escape
                    eventArgs.Handled = True
                    Exodos()
                Case Keys.F3
                    eventArgs.Handled = True
                    LbCompSrch.MdiParent = Main
                    LbCompSrch.Show()
                Case Keys.F6
                    ' Epilbut_Click sets KeyPr to F4, but the last line of this handler then
                    ' stores F6, which Activated also ignores.
                    If EpilBut.Enabled = True Then Epilbut_Click(EpilBut, New System.EventArgs())
                Case Keys.F10
                    eventArgs.Handled = True
                    PrtErg()
                    KeyCode = 0
            End Select

        End If
        KeyPr = KeyCode  'Save the last Function Key Pressed
    End Sub

    Private Sub Tools_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button1.Click, Button2.Click, Button3.Click
        Dim btn As ToolStripItem = eventSender
        ' The exit button, index 2, passes this check even with empty fields.
        If (Trim(Ccode.Text) = "" Or Trim(HmDat0.Text) = "" Or Trim(HmDat1.Text) = "") And btn.Owner.Items.IndexOf(btn) <> 2 Then Exit Sub
        ' Compares characters 4 to 10 of the dd/MM/yyyy text, which hold the month and year.
        If Mid(HmDat0.Text, 4, 7) <> Mid(HmDat1.Text, 4, 7) Then
            MsgBox("Οι ημερομηνίες πρέπει να είναι στον ίδιο μήνα.", MsgBoxStyle.Information, "ΠΡΟΣΟΧΗ")
            Exit Sub
        End If
        ' The button is chosen by its position in the owning ToolStrip, so reordering the items
        ' changes what each one does.
        Select Case btn.Owner.Items.IndexOf(btn)
            Case Is = 0 'Screen Info
                Call PrtErg()
            Case Is = 1 'Fixing of the events
                If Trim(Ccode.Text) = "" Or Not IsDate(CDate(HmDat0.Text)) Or Not IsDate(CDate(HmDat1.Text)) Then
                    Exit Sub
                Else
                    UpdErg()
                End If
            Case Is = 2 'Exit
                Call Exodos()
        End Select
    End Sub

    Private Sub PrtErg()
        ' A new Lbprint window is created for each printout.
        Dim SchEng As New Lbprint
        Dim Temp As String
        Dim Rst2 As New Recordset
        ' Resetting KeyPr makes Activated focus Ccode when the form regains focus.
        KeyPr = 0
        RowNo = 0
        If Trim(Ccode.Text) = "" Or Not IsDate(CDate(HmDat0.Text)) Or Not IsDate(CDate(HmDat1.Text)) Then Exit Sub
        ' The filters and order are the same as in Epilbut_Click, so RowNo matches ScrStr. Field 5
        ' is the Dapol of the ErgDates row with the newest Dpros among those that are blank or
        ' fall in Sdate's month or later.
        Sql = "Select Ccode,Ecode,Eepon,Eonoma,EonomPat,(Select Top 1 Dapol From ErgDates Where ErgDates.Ccode=Ergaz.Ccode And ErgDates.Ecode=Ergaz.Ecode And (Rtrim(Dapol)='' Or Left(Dapol,6)>='" & Format(Sdate, "yyyyMM") & "') Order By Dpros DESC) From Ergaz Where Efull=1 And Eplhres=1 And Rtrim(EtamCod)<>'' And EypalOrom<=3 And Ccode='" & Replace(Trim(Ccode.Text), "'", "''") & "' And Exists (Select Dapol From ErgDates Where ErgDates.Ccode=Ergaz.Ccode And ErgDates.Ecode=Ergaz.Ecode And (Rtrim(Dapol)='' Or Left(Dapol,6)>='" & Format(Sdate, "yyyyMM") & "')) Order By Eepon"
        Rst2.Open(Sql, MisCon, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockReadOnly)
        If Rst2.RecordCount > 0 Then
            'initialize the printout
            SchEng.MdiParent = Main
            SchEng.Show()
            SchEng.InitTitles("LbCompDt  ErgDt", "Εταιρεία  Εργ/μενος ")
            Rst2.MoveFirst()
            ' The company name is padded with spaces to 41 characters before the line marker.
            SchEng.PutLine(Cepon.Text & New String(" ", 41 - Len(Cepon.Text)) & "1^   ", Ccode.Text)
            Do
                RowNo = RowNo + 1
                ' Fixed-width columns of 11, 31, 16 and 16 characters, then a 10-character
                ' dd/MM/yyyy leave date or blanks, laid out to match the column titles set below.
                Temp = Rst2.Fields(1).Value & New String(" ", 11 - Len(Rst2.Fields(1).Value)) _
                           & Rst2.Fields(2).Value & New String(" ", 31 - Len(Rst2.Fields(2).Value)) _
                           & Rst2.Fields(3).Value & New String(" ", 16 - Len(Rst2.Fields(3).Value)) _
                           & Rst2.Fields(4).Value & New String(" ", 16 - Len(Rst2.Fields(4).Value)) _
                           & IIf(Trim(Rst2.Fields(5).Value) = "", New String(" ", 10), Mid(Rst2.Fields(5).Value, 7, 2) & "/" & Mid(Rst2.Fields(5).Value, 5, 2) & "/" & Mid(Rst2.Fields(5).Value, 1, 4)) & "   "

                ' Leave dates inside the chosen period print as a departure instead of the
                ' selection flag.
                If Rst2.Fields(5).Value >= Format(CDate(HmDat0.Text), "yyyyMMdd") And Rst2.Fields(5).Value <= Format(CDate(HmDat1.Text), "yyyyMMdd") Then
                    Temp = Temp & "Αποχώρηση"
                Else
                    ' A "0" at this row's position prints OXI; any other character, or an empty
                    ' ScrStr, prints NAI, which agrees with UpdErg treating an empty ScrStr as all
                    ' selected.
                    If Mid(ScrStr, RowNo, 1) = "0" Then
                        Temp = Temp & "OXI      "
                    Else
                        Temp = Temp & "NAI      "
                    End If
                End If

                SchEng.PutLine(Temp & "2    ", Rst2.Fields(0).Value & New String(" ", 47 - Len(Rst2.Fields(0).Value)) _
                                              & Rst2.Fields(0).Value & New String(" ", 10 - Len(Rst2.Fields(0).Value)) _
                                              & Rst2.Fields(1).Value & New String(" ", 10 - Len(Rst2.Fields(1).Value)))
                Rst2.MoveNext()
            Loop While Not Rst2.EOF
            SchEng.FixTitles("Επιλεγμένοι Εργαζόμενοι (Συνεργασία " & HmDat0.Text & " εως " & HmDat1.Text & ")", 0, False)
            SchEng.FixTitles("Εταιρεία                               |", 1, True)
            SchEng.FixTitles("Κωδικός   |Επώνυμο                       |Ονομα          |Πατρώνυμο      |Ημ/νια Απόλ.|Ημ.Συνεργ|", 2, True)
            SchEng.Initprint(97, 3, 0, 0, True, True, False, "", "Example Payroll Co", "")
            SchEng.PictPages()

        Else
            ErrMess(18, "", "", 0) 'Data not found
        End If
        Rst2.Close()
        Rst2 = Nothing
    End Sub

    Private Sub UpdErg()
        Sql = "Select Ccode,Ecode,EypalOrom,(Select Top 1 Dapenerg From ErgEnerg Where ErgEnerg.Ccode=Ergaz.Ccode And ErgEnerg.Ecode=Ergaz.Ecode And Left(Dapenerg,6)>='" & Format(Sdate, "yyyyMM") & "' And Dtype=1 Order By Dapenerg DESC) From Ergaz Where Efull=1 And Eplhres=1 And Rtrim(EtamCod)<>'' And EypalOrom<=3 And Ccode='" & Replace(Trim(Ccode.Text), "'", "''") & "' And Exists (Select Dapol From ErgDates Where ErgDates.Ccode=Ergaz.Ccode And ErgDates.Ecode=Ergaz.Ecode And (Rtrim(Dapol)='' Or Left(Dapol,6)>='" & Format(Sdate, "yyyyMM") & "')) Order By Eepon"
        ' The same filters and order as the selection list, so RowNo lines up with the characters
        ' of ScrStr.
        RstRslt.Open(Sql, MisCon, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockReadOnly)
        Try
            If RstRslt.RecordCount > 0 Then
                RowNo = 0                                      'Row number in the selection list
                ProBar.Minimum = 0
                ' The bar advances once per row, so it reaches Maximum on the last row.
                ProBar.Maximum = RstRslt.RecordCount
                ProBar.Value = 0
                RstRslt.MoveFirst()
                Do
                    RowNo = RowNo + 1
                    ProBar.Value = ProBar.Value + 1
                    ' Only selected Employees
                    If Mid(ScrStr, RowNo, 1) = "1" Or ScrStr = "" Then
                        ' With no Dtype 1 row from Sdate's month onward, a new row is inserted
                        ' directly.
                        If IsDBNull(RstRslt.Fields(3).Value) Then
                            ' Posost times 100 is stored in DpHours, for example 12,50 becomes
                            ' 1250. Dtype is written as 1, which is the value that DelBut_Click
                            ' and the queries filter on.
                            MisCon.Execute("Insert Into ErgEnerg (Ccode,Ecode,Dapenerg,Denerg,DpDays,DxDays,DpHours,DxHours,Dtype,Depan) Values ('" & RstRslt.Fields(0).Value & "','" & RstRslt.Fields(1).Value & "','" & Format(CDate(HmDat0.Text), "yyyyMMdd") & "','" & Format(CDate(HmDat1.Text), "yyyyMMdd") & "',0,0," & CLng(CDbl(Posost.Text) * 100) & ",0,1,0)")
                        Else
                            ' yyyyMMdd strings compare like dates. A new row is added only when
                            ' the latest existing start is strictly before HmDat0, so running this
                            ' again for the same period inserts nothing more.
                            If RstRslt.Fields(3).Value < Format(CDate(HmDat0.Text), "yyyyMMdd") Then
                                MisCon.Execute("Insert Into ErgEnerg (Ccode,Ecode,Dapenerg,Denerg,DpDays,DxDays,DpHours,DxHours,Dtype,Depan) Values ('" & RstRslt.Fields(0).Value & "','" & RstRslt.Fields(1).Value & "','" & Format(CDate(HmDat0.Text), "yyyyMMdd") & "','" & Format(CDate(HmDat1.Text), "yyyyMMdd") & "',0,0," & CLng(CDbl(Posost.Text) * 100) & ",0,1,0)")
                            End If
                        End If
                    End If
                    RstRslt.MoveNext()
                Loop While Not RstRslt.EOF
            End If
        Finally
            ' Runs even if an insert fails, so RstRslt is closed and can be reopened.
            RstRslt.Close()
        End Try
    End Sub

End Class
