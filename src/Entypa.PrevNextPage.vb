' Implements the viewer form's navigation: closing, scrolling the picture Pict0 inside Frame, a
' right-click popup menu, the toolbar buttons, and moving backward or forward through the result
' recordsets. Scroll bars move Pict0 by setting its Left or Top to the negative of their Value.
' PrevPage and NextPage branch on the selector Lsel. For each selector they change shared state
' (RstRslt1's cursor, Pages, RecPg with its bookmark table RecNos, RecCnt, ApodNo) and then call
' the matching Show routine to redraw. Pg_Click, PrevPage and NextPage all depend on Lsel being
' set to the current report before they run.
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Partial Public Class Entypa
	Inherits System.Windows.Forms.Form
	
    Private Sub Entypa_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Clearing IsInitializing before Exodos makes Entypa_Resize return at once, so no layout
        ' is recomputed while the form shuts down.
        IsInitializing = False
        Exodos()
    End Sub

    Private Sub HScroll_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles HScroll.Enter
        ' Focus is handed straight back to Pict0 so the scroll bar never keeps it. Any error from
        ' Focus is passed over by Resume Next.
        On Error GoTo Err_
        Pict0.Focus()
        On Error GoTo 0
        Exit Sub
Err_:
        Resume Next
    End Sub

    Private Sub Pg_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Pg.Click
        ' The index of the Pg control that was clicked becomes the page number. The Show routine
        ' for the current Lsel redraws that page. Selectors 11, 15 to 19 and 21 redraw nothing,
        ' but the scroll bars are still reset.
        Dim Index As Short = Pg.GetIndex(eventSender)
        Pages = Index
        Select Case Lsel
            Case 10, 20
                ShowBebeosh()
            Case 11
            Case 12, 22
                ShowOikApox()
            Case 13, 23
                ShowAnagelia()
            Case 14, 24
                ShowKatagelia()
            Case 15
            Case 16
            Case 17
            Case 18
            Case 19
            Case 21
            Case 45, 46
                ShowAtomSymb2()
        End Select
        ' A user can drag the bar only up to Maximum - LargeChange + 1, so adding LargeChange - 1
        ' lets Value reach exactly the overflow. Example: Pict0 width 1000, Frame width 600,
        ' LargeChange 50 gives Maximum 449, and the highest reachable Value is 400, which shows
        ' the right edge.
        HScroll.Maximum = (Pict0.Width - Frame.Width) + (HScroll.LargeChange - 1)
        HScroll.Value = 0
        Pict0.Top = 0

        VScroll.Maximum = (Pict0.Height - Frame.Height) + (VScroll.LargeChange - 1)
        VScroll.Value = 0
        Pict0.Left = 0
        Pict0.Focus()
    End Sub
    Private Sub Pict_MouseWheel(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Pict0.MouseWheel
        ' The wheel delta is turned into text lines and then into pixels by the font size.
        ' Example: Delta 120 with 3 scroll lines and font size 9 gives 3 * 9 = 27. A positive
        ' delta (wheel up) lowers Value; a negative one raises it.
        Dim MouseLines As Integer = CType(CType(e.Delta * SystemInformation.MouseWheelScrollLines / 120, Integer) * Pict0.Font.Size, Integer)
        If MouseLines < 0 Then
            ' Scrolling down is applied only when the new value stays below Maximum. A step that
            ' would pass it is dropped, not clamped.
            If (VScroll.Value + (MouseLines * -1)) < VScroll.Maximum Then
                VScroll.Value = VScroll.Value + (MouseLines * -1)
            End If
        Else
            If VScroll.Value > 0 Then
                ' Scrolling up is clamped at 0, so a large step from near the top lands exactly at
                ' the top.
                If (VScroll.Value + (MouseLines * -1)) > 0 Then
                    VScroll.Value = VScroll.Value + (MouseLines * -1)
                Else
                    VScroll.Value = 0
                End If
            End If
        End If
    End Sub

    'The event below produces a popup menu on mouse right- click

    Private Sub Pict_MouseUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Pict0.MouseUp
        ' MouseButtons.Right is &H200000 and Left is &H100000, so integer division by &H100000
        ' gives 2 and 1, which match the VB6 MouseButtonConstants values.
        Dim Button As Short = eventArgs.Button \ &H100000
        If Button = VB6.MouseButtonConstants.RightButton Then
            ' PopSelected is read after the modal popup closes. Choices 1 to 7 map to print,
            ' first, previous, next, last, PDF and close. Under Lsel 5, choice 2 closes the form
            ' instead of going to the first record.
            LbPopUp.ShowDialog()
            Select Case PopSelected
                Case 1
                    PrtEnt()
                Case 2
                    If Not Lsel = 5 Then
                        FrstRec()
                    Else
                        Me.Close()
                    End If
                Case 3
                    PrevRec()
                Case 4
                    NextRec()
                Case 5
                    LastRec()
                Case 6
                    PdfFile()
                Case 7
                    Me.Close()
            End Select
        End If
    End Sub
	Private Sub Entypa_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Resize
		' Layout runs only while IsInitializing is True and the window is not minimized.
		If Me.WindowState = System.Windows.Forms.FormWindowState.Minimized Then Exit Sub
		If Not IsInitializing Then Exit Sub
        ' Frame sits under the toolbar. It leaves the vertical bar's width on the right and the
        ' horizontal bar's height below, less 2 pixels.
        Frame.Top = Tools.Height
        Frame.Left = 0
        Frame.Width = ClientRectangle.Width - VScroll.Width - 2
        Frame.Height = ClientRectangle.Height - Tools.Height - HScroll.Height - 2
        Pict0.Top = 0
        Pict0.Left = 0
		
        HScroll.Left = 0
        HScroll.Top = (Frame.Height + Tools.Height) + 1
        HScroll.Width = Frame.Width
		
        HScroll.Minimum = 0
        HScroll.Value = 0
        VScroll.Top = Tools.Height
        VScroll.Left = (Frame.Width) + 1
        VScroll.Height = Frame.Height
		
        VScroll.Minimum = 0
        VScroll.Value = 0
		
        ' Here Maximum adds the full LargeChange, so the reachable Value is the overflow plus 1.
        HScroll.Maximum = (Pict0.Width - Frame.Width) + HScroll.LargeChange
        VScroll.Maximum = (Pict0.Height - Frame.Height) + VScroll.LargeChange
		
        ' The form is never left wider than the picture plus the vertical bar plus 5 pixels.
        If Me.Width > (Pict0.Width + VScroll.Width + 5) Then
            Me.Width = Pict0.Width + VScroll.Width + 5
        End If
    End Sub
    Private Sub PrevPage()
        Select Case Lsel
            Case 2
                If RstRslt1.RecordCount <= 0 Then Exit Sub
                If RstRslt1.EOF Then
                    RstRslt1.MoveLast()
                Else
                    ' The test is true only when neither Lanal nor LchgPg is set. In that case the
                    ' cursor takes one extra step back here and again at 139. So from mid-set it
                    ' moves back three records, and from EOF it moves to the last record and back
                    ' two. With either flag set, it moves back one.
                    If (Lanal Or LchgPg = True) = False Then
                        If RstRslt1.BOF = False Then RstRslt1.MovePrevious()
                    End If
                End If
                RstRslt1.MovePrevious()
                If (Lanal Or LchgPg = True) = False Then
                    If RstRslt1.BOF = False Then RstRslt1.MovePrevious()
                End If
                ' Stepping past the start leaves BOF, so the cursor is put back on the first
                ' record before redrawing.
                If RstRslt1.BOF Then RstRslt1.MoveFirst()
                ShowEntypo()
            Case 3
                If Pages > 0 Then
                    Pages = Pages - 1
                    ' Going back to page 0 redraws from the current position. Any other page
                    ' rewinds 28 records. Example: Pages 2 becomes 1 with Move(-28).
                    If Pages <> 0 Then
                        RstRslt1.Move(-28)
                        If RstRslt1.BOF Then RstRslt1.MoveFirst()
                    End If
                    ShowEntypo()
                End If
            Case 4
                If RstRslt1.BOF Then
                    Exit Sub
                Else
                    ' With Lkin 1, records are grouped by the first 9 characters of field 123
                    ' together with field 116, where values up to 2 and the value 4 count as 0.
                    ' The first loop leaves the current group, and the second crosses the previous
                    ' group. MoveNext then lands on that group's first record.
                    If Lkin = 1 Then
                        Do
                            RstRslt1.MovePrevious()
                            If RstRslt1.BOF Then Exit Do
                        Loop Until Oeafm <> Microsoft.VisualBasic.Left(RstRslt1(123), 9) Or YpalOrom <> IIf(RstRslt1(116) <= 2 Or RstRslt1(116) = 4, 0, RstRslt1(116))
                        If Not RstRslt1.BOF Then
                            Oeafm = Microsoft.VisualBasic.Left(RstRslt1(123), 9)
                            YpalOrom = IIf(RstRslt1(116) <= 2 Or RstRslt1(116) = 4, 0, RstRslt1(116))
                            Do
                                RstRslt1.MovePrevious()
                                If RstRslt1.BOF Then Exit Do
                            Loop Until Oeafm <> Microsoft.VisualBasic.Left(RstRslt1(123), 9) Or YpalOrom <> IIf(RstRslt1(116) <= 2 Or RstRslt1(116) = 4, 0, RstRslt1(116))
                        End If

                        If RstRslt1.BOF Then
                            RstRslt1.MoveFirst()
                        Else
                            RstRslt1.MoveNext()
                        End If
                    Else
                        RstRslt1.MovePrevious()
                        If RstRslt1.BOF Then RstRslt1.MoveFirst()
                    End If
                    ShowOneBeb()
                End If
            Case 5
                If Not RstRslt1.RecordCount > 0 Then Exit Sub
                If RstRslt1.EOF Then RstRslt1.MoveLast()
                ' The group key is fields 0 and 1 plus the fields 7th and 3rd from the end.
                ' Walking backward, each change of key counts one boundary. At 3 boundaries (4
                ' when FullPage), MoveNext puts the cursor on the first record of the group
                ' reached.
                Dim T1 As String = RstRslt1.Fields(0).Value
                Dim tot As String = RstRslt1.Fields(RstRslt1.Fields.Count - 7).Value
                Dim date1 As String = CStr(RstRslt1.Fields(1).Value)
                Dim res As Byte = RstRslt1.Fields(RstRslt1.Fields.Count - 3).Value

                I = 0
                Do
                    RstRslt1.MovePrevious()
                    If RstRslt1.BOF Then Exit Do
                    If T1 <> RstRslt1.Fields(0).Value _
                            Or tot <> RstRslt1.Fields(RstRslt1.Fields.Count - 7).Value _
                    Or date1 <> RstRslt1.Fields(1).Value Or res <> RstRslt1.Fields(RstRslt1.Fields.Count - 3).Value Then
                        I = I + 1
                        If I = 3 + IIf(FullPage, 1, 0) Then
                            RstRslt1.MoveNext()
                            Exit Do
                        End If
                    End If
                    T1 = RstRslt1.Fields(0).Value
                    tot = RstRslt1.Fields(RstRslt1.Fields.Count - 7).Value
                    date1 = CStr(RstRslt1.Fields(1).Value)
                    res = RstRslt1.Fields(RstRslt1.Fields.Count - 3).Value
                Loop
                If RstRslt1.BOF Then RstRslt1.MoveFirst()

                ShowEntypo()
            Case 6
                If RecPg > 0 Then
                    ' AaPros is rolled back to the start of the previous 14-row block. Example: 33
                    ' becomes 33 - 14 - 5 = 14, and 42 becomes 42 - 28 = 14. A negative result is
                    ' clamped to 0.
                    If AaPros Mod 14 <> 0 Then
                        AaPros = AaPros - 14 - AaPros Mod 14
                    Else
                        AaPros = AaPros - 28
                    End If
                    If AaPros < 0 Then
                        AaPros = 0
                    End If
                    RecPg = RecPg - 1
                    RstRslt1.Bookmark = RecNos(RecPg)
                    ShowEntypo()
                End If
            Case 7, 36
                If RecPg > 0 Then
                    RecPg = RecPg - 1
                    RstRslt1.Bookmark = RecNos(RecPg)

                    If RecPg > 0 Then
                        ' The running totals for the page being shown are copied from the page
                        ' before it when Sypo matches between this page and the next. Otherwise
                        ' they start from zero, as they always do on page 0.
                        If Sypo(RecPg + 1) = Sypo(RecPg) Then
                            Saa(RecPg) = Saa(RecPg - 1)
                            Sdoro(RecPg) = Sdoro(RecPg - 1)
                            Sea(RecPg) = Sea(RecPg - 1)
                            For I = 0 To 2
                                Sdays(RecPg, I) = Sdays(RecPg - 1, I)
                                Sapod(RecPg, I) = Sapod(RecPg - 1, I)
                                Seisf(RecPg, I) = Seisf(RecPg - 1, I)
                                Sepid(RecPg, I) = Sepid(RecPg - 1, I)
                            Next I
                        Else
                            Saa(RecPg) = 0
                            Sdoro(RecPg) = 0
                            Sea(RecPg) = 0
                            For I = 0 To 2
                                Sdays(RecPg, I) = 0
                                Sapod(RecPg, I) = 0
                                Seisf(RecPg, I) = 0
                                Sepid(RecPg, I) = 0
                            Next I
                        End If
                    Else
                        Saa(RecPg) = 0
                        Sdoro(RecPg) = 0
                        Sea(RecPg) = 0
                        For I = 0 To 2
                            Sdays(RecPg, I) = 0
                            Sapod(RecPg, I) = 0
                            Seisf(RecPg, I) = 0
                            Sepid(RecPg, I) = 0
                        Next I
                    End If
                    ShowEntypo()
                End If
            Case 8
                'LastRec2-only prin
                If RecPg > 0 Then
                    RecPg = RecPg - 1
                    RstRslt1.Bookmark = RecNos(RecPg)
                    ShowEntypo()
                End If
            Case 9
                'LastRec2-strat prin
                If RecPg > 0 Then
                    RecPg = RecPg - 1
                    RstRslt1.Bookmark = RecNos(RecPg)
                    ' Unlike selectors 7 and 36, the totals here are copied from the previous page
                    ' without checking Sypo.
                    If RecPg > 0 Then
                        Saa(RecPg) = Saa(RecPg - 1)
                        Sapod(RecPg, 0) = Sapod(RecPg - 1, 0)
                        Sepid(RecPg, 0) = Sepid(RecPg - 1, 0)
                        For I = 0 To 2
                            Sdays(RecPg, I) = Sdays(RecPg - 1, I)
                            Sgenos(RecPg, I) = Sgenos(RecPg - 1, I)
                        Next I
                    Else
                        Saa(RecPg) = 0
                        Sapod(RecPg, 0) = 0
                        Sepid(RecPg, 0) = 0
                        For I = 0 To 2
                            Sdays(RecPg, I) = 0
                            Sgenos(RecPg, I) = 0
                        Next
                    End If
                    ShowEntypo()
                End If
            Case 10, 11, 12, 13, 14, 18, 20, 21, 22, 23, 24, 28
                ' RecCnt steps through 10-character entries, so moving back subtracts 10. It is
                ' done only while RecCnt is above 1, and LoadData reloads for the new entry.
                If RecCnt > 1 Then
                    RecCnt = RecCnt - 10
                    LoadData()
                End If
            Case 19, 44
                ' These selectors have just two pages, 0 and 1.
                If Pages = 1 Then
                    Pages = 0
                    ShowEntypo()
                End If
            Case 31, 42
                If Pages > 0 Then
                    Pages = Pages - 1
                    If Pages >= 3 Then
                        ' For pages 3 and up, the bookmark is kept at RecNos(Pages - 3). A zero
                        ' there means none was stored, and RstRslt3 stays where it is; so does a
                        ' closed RstRslt3, which each of pages 3 to 6 opens and closes itself.
                        If RecNos(Pages - 3) <> 0 And RstRslt3.State = ADODB.ObjectStateEnum.adStateOpen Then
                            RstRslt3.Bookmark = RecNos(Pages - 3)
                        End If
                    End If
                    ShowEntypo()
                End If
            Case 32, 41
                If RstRslt1.RecordCount <= 0 Then Exit Sub
                If Not RstRslt1.BOF Then RstRslt1.MovePrevious()
                If RstRslt1.BOF Then RstRslt1.MoveFirst()
                ShowEntypo()
            Case 33, 34
                If (RecPg > 0) Then
                    ' The cursor is restored from the slot before RecPg, and RecPg drops by two.
                    ' NextPage for these selectors changes neither RecPg nor the cursor; it only
                    ' redraws.
                    RstRslt1.Bookmark = RecNos(RecPg - 1)
                    RecPg = RecPg - 2
                    ShowEntypo()
                End If
            Case 39, 40
                ' Moving back skips slots of ApodSums that are zero. If no earlier non-zero slot
                ' exists, ApodNo ends at 0 and nothing is redrawn.
                Do
                    If ApodNo > 0 Then
                        ApodNo = ApodNo - 1
                        If ApodSums(ApodNo) <> 0 Then
                            ShowEntypo()
                            Exit Do
                        End If
                    Else
                        Exit Do
                    End If
                Loop
            Case 43, 143
                If RecPg > 0 Then
                    RecPg = RecPg - 1
                    RstRslt1.Bookmark = RecNos(RecPg)
                    ' Both selectors share the bookmark table but redraw through different
                    ' routines.
                    If Lsel = 43 Then
                        ShowApogrApasx()
                    Else
                        ShowDeltApasx()
                    End If
                End If
        End Select
    End Sub
    Private Sub NextPage()
        Select Case Lsel
            Case 2
                If RstRslt1.RecordCount <= 0 Then Exit Sub
                ' This moves forward one record. At EOF with Lshow set, it goes to the last
                ' record. When neither Lanal nor LchgPg is set and the record count is even, it
                ' steps back one more, so the last redraw starts one record earlier.
                If Not RstRslt1.EOF Then RstRslt1.MoveNext()
                If RstRslt1.EOF And Lshow = True Then
                    RstRslt1.MoveLast()
                    If (Lanal Or LchgPg = True) = False Then
                        If RstRslt1.RecordCount Mod 2 = 0 Then RstRslt1.MovePrevious()
                    End If
                End If
                If Not RstRslt1.EOF Then ShowEntypo()
            Case 3
                ' On page 0, a cursor left at EOF in a non-empty set is rewound so page 1 starts
                ' from the first record.
                If Pages = 0 And RstRslt1.EOF And RstRslt1.BOF = False Then RstRslt1.MoveFirst()
                If RstRslt1.EOF = False Then
                    Pages = Pages + 1
                    ShowEntypo()
                End If
            Case 4
                If Not RstRslt1.EOF Then
                    ' With Lkin 1, the cursor is not moved. Only the current group's key is
                    ' stored, which the redraw compares against.
                    If Lkin = 1 Then
                        Oeafm = Microsoft.VisualBasic.Left(RstRslt1(123), 9)
                        YpalOrom = IIf(RstRslt1(116) <= 2 Or RstRslt1(116) = 4, 0, RstRslt1(116))
                    Else
                        RstRslt1.MoveNext()
                        If RstRslt1.EOF Then RstRslt1.MoveLast()
                    End If
                    ShowOneBeb()
                End If
            Case 5
                If RstRslt1.RecordCount <= 0 Then Exit Sub
                If Not RstRslt1.EOF Then RstRslt1.MoveNext()
                If Not RstRslt1.EOF Then ShowEntypo()
            Case 6, 7, 9, 36
                If Not RstRslt1.EOF Then
                    ' RecPg is capped at 999. Only selector 6 stores the current bookmark in the
                    ' new slot.
                    If RecPg < 999 Then
                        RecPg = RecPg + 1
                        If Lsel = 6 Then
                            RecNos(RecPg) = RstRslt1.Bookmark
                        End If
                    End If
                    ShowEntypo()
                End If
            Case 8
                If RstRslt1.EOF = False Then
                    If RecPg < 999 Then
                        RecPg = RecPg + 1
                        RecNos(RecPg) = RstRslt1.Bookmark
                    End If
                    ShowEntypo()
                End If
            Case 10, 11, 12, 13, 14, 18, 20, 21, 22, 23, 24, 28
                ' Moving forward happens only while another full 10-character entry fits within
                ' Len(Lrst).
                If (RecCnt + 10) <= Len(Lrst) Then
                    RecCnt = RecCnt + 10
                    LoadData()
                End If
            Case 19, 44
                If Pages = 0 Then
                    Pages = 1
                    ShowEntypo()
                End If
            Case 31, 42
                If Pages < 6 Then
                    Pages = Pages + 1
                    If Pages = 3 Then
                        ' RstRslt3 is only rewound when it is open, as the
                        ' first of pages 3 to 6 is entered.
                        If RstRslt3.State = ADODB.ObjectStateEnum.adStateOpen Then
                            RstRslt3.MoveFirst()
                        End If
                    End If
                    ShowEntypo()
                End If
            Case 32, 41
                If RstRslt1.RecordCount <= 0 Then Exit Sub
                If Not RstRslt1.EOF Then RstRslt1.MoveNext()
                If RstRslt1.EOF And Lshow = True Then RstRslt1.MoveLast()
                If Not RstRslt1.EOF Then ShowEntypo()
            Case 33, 34
                If Not RstRslt1.EOF Then ShowEntypo()
            Case 39, 40
                Do
                    ' Moving forward stops at slot 4, skipping slots of ApodSums that are zero.
                    If ApodNo < 4 Then
                        ApodNo = ApodNo + 1
                        If ApodSums(ApodNo) <> 0 Then
                            ShowEntypo()
                            Exit Do
                        End If
                    Else
                        Exit Do
                    End If
                Loop
            Case 43
                If Not RstRslt1.EOF Then
                    ' The bookmark of the record about to be shown is saved in the new slot, and
                    ' PrevPage's case 43 returns to it.
                    RecPg = RecPg + 1
                    RecNos(RecPg) = RstRslt1.Bookmark
                    ShowApogrApasx()
                End If
            Case 48
                If RstRslt1.RecordCount <= 0 Then Exit Sub
                If Not RstRslt1.EOF Then RstRslt1.MoveNext()
                If RstRslt1.EOF And Lshow = True Then RstRslt1.MoveLast()
                If Not RstRslt1.EOF Then ShowEntypo()
            Case 143
                ShowDeltApasx()
        End Select
    End Sub

    Private Sub HScroll_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles HScroll.ValueChanged
        ' The picture moves opposite to the bar, so Value 100 puts Pict0.Left at -100 inside
        ' Frame.
        Pict0.Left = HScroll.Value * -1
        Pict0.Focus()
    End Sub
    Private Sub Tools_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button1.Click, Button2.Click, Button3.Click, Button4.Click, Button5.Click, Button6.Click, Button7.Click, Button8.Click, Button9.Click, Button10.Click
        Dim Button As System.Windows.Forms.ToolStripItem = CType(eventSender, System.Windows.Forms.ToolStripItem)
        On Error GoTo Err_
        ' The button's position on its toolbar picks the action. Any error in the chosen action is
        ' passed over by Resume Next.
        Select Case Button.Owner.Items.IndexOf(Button)
            Case 0
                ' PrtSelected is cleared before printing from the toolbar.
                PrtSelected = False
                PrtEnt()
            Case 1
                FrstRec()
            Case 2
                PrevRec()
            Case 3
                NextRec()
            Case 4
                LastRec()
            Case 5
                PrevPage()
            Case 6
                NextPage()
            Case 7
                PdfFile()
            Case 8
                'TAXIS
                If Trim(LbEktyp.TaxisCode) = "" Or Trim(LbEktyp.TaxisPass) = "" Then
                    MsgBox("Ανύπαρκτα στοιχεία χρήστη για αποστολή προσωρινής. (Εταιρεία:" & Trim(Mid(Lrec, RecCnt, 10)) & ")", MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
                Else
                    ' PopStr is saved and restored so the right-click popup keeps its own menu
                    ' text after the send menu is shown.
                    Dim t As String = PopStr
                    PopStr = "Μισθωτές Υπηρεσιών|Ελευθέρων Επαγγελμάτων|Μερίσματα-Δικαιώματα|Ναυτιλιακών|Έξοδος|"
                    LbPopUp.ShowDialog()
                    PopStr = t
                    ' Choices 0 and 5 leave without sending.
                    If PopSelected = 5 Or PopSelected = 0 Then Exit Sub
                    If PopSelected <> 0 Then
                        ' Rows 0 to 3, columns 0 to 10, of Sums are copied into LbEktyp.PrSum
                        ' before SetIntComp(False) runs and the send dialog opens.
                        For I = 0 To 10
                            LbEktyp.PrSum(0, I) = Sums(0, I)
                            LbEktyp.PrSum(1, I) = Sums(1, I)
                            LbEktyp.PrSum(2, I) = Sums(2, I)
                            LbEktyp.PrSum(3, I) = Sums(3, I)
                        Next I

                        SetIntComp(False)
                        InterProsor.ShowDialog()
                    End If
                End If
            Case 9
                Me.Close()
        End Select
        On Error GoTo 0
        Exit Sub
Err_:
        Resume Next
    End Sub
    
    Private Sub VScroll_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles VScroll.ValueChanged
        ' The picture moves opposite to the bar, so Value 100 puts Pict0.Top at -100 inside Frame.
        Pict0.Top = VScroll.Value * -1
        Pict0.Focus()
    End Sub
    Private Sub NextRec()
        ' Direction 0 marks forward movement.
        Direction = 0
        ' Lrec holds 10-character entries that start at RecCnt, so Len(Lrec) - 9 is the last
        ' entry. For selectors 39 and 40 with OneFnd set, RecCnt becomes -9, and the step of 10
        ' below then wraps to position 1, the first entry.
        If (Lsel = 39 Or Lsel = 40) And RecCnt = (Len(Lrec) - 9) Then
            If OneFnd Then
                RecCnt = -9
            End If
        End If

        ' The move happens only when another entry fits, and for selector 3 only while on page 0.
        If RecCnt + 10 <= Len(Lrec) And ((Lsel <> 3) Or Lsel = 3 And Pages = 0) Then
            RecCnt = RecCnt + 10
            LoadData()
        End If
    End Sub

End Class
