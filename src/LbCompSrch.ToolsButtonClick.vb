' Drives a paged company lookup list: an ADO recordset (AdoRslt) is shown fourteen records at a
' time in a flex grid whose row 0 is the header, and RecNos keeps the bookmark of each shown
' record, with zero marking an empty row. GetNext fills the window from the recordset's current
' position, and every search, scroll and page routine first positions the cursor and then calls
' it. Toolbar buttons are dispatched by position. The edit actions bookmark the selected row, put
' its code in Gcode(0) and an operation number in Ergasia(0), then open LbCompDt. Choosing a
' company can also list fixed-term employees whose dates fall in the working month.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6.Support
Imports ADODB
Partial Public Class LbCompSrch
    Inherits System.Windows.Forms.Form


    Private Sub SrchTxt_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles SrchTxt.KeyUp
        Dim KeyCode As Short = eventArgs.KeyCode
        ' KeyData keeps the Shift, Control and Alt flags above bit 16, so dividing by &H10000
        ' gives non-zero whenever a modifier is held, and such keystrokes are ignored.
        Dim ShiftKey As Short = eventArgs.KeyData \ &H10000
        If ShiftKey <> 0 Or AdoRslt.RecordCount <= 0 Or Trim(SrchTxt.Text) = "" Then Exit Sub
        ' Escape and navigation keys do not re-run the search, so moving through the list does not
        ' jump back to the match.
        If KeyCode = System.Windows.Forms.Keys.Escape Or KeyCode = System.Windows.Forms.Keys.Up Or KeyCode = System.Windows.Forms.Keys.Down Or KeyCode = System.Windows.Forms.Keys.PageUp Or KeyCode = System.Windows.Forms.Keys.PageDown Then Exit Sub
        ' The scan always restarts at the first record and stops at the first key that sorts at or
        ' after the typed text, so it lands on the intended record only when the recordset is
        ' ordered by that key.
        AdoRslt.MoveFirst()
        Do
            ' CompSrt above 1 searches the text after the first "0001" in field 15,
            ' case-sensitively, over as many characters as were typed; otherwise field CompSrt is
            ' compared by prefix in upper case.
            If CompSrt > 1 Then
                If InStr(1, AdoRslt.Fields(15).Value, "0001") Then
                    If Mid(AdoRslt.Fields(15).Value, InStr(1, AdoRslt.Fields(15).Value, "0001") + 4, Len(SrchTxt.Text)) >= SrchTxt.Text Then
                        Exit Do
                    End If
                End If
            Else
                ' Example: typing "ab" against "Acme" compares "AC" >= "AB", which is true, so the
                ' scan stops there.
                If VB.Left(UCase(AdoRslt.Fields(CompSrt).Value), Len(SrchTxt.Text)) >= UCase(SrchTxt.Text) Then Exit Do
            End If
            AdoRslt.MoveNext()
            ' With no match the cursor ends at EOF, and GetNext then blanks every row and sets
            ' each RecNos entry to zero.
            If AdoRslt.EOF Then Exit Do
        Loop

        GetNext()
    End Sub

    Private Sub Metabolh()
        ' Row 0 is the header; the record is reached through the bookmark stored for the selected
        ' data row, and a blank row (RecNos zero) does nothing.
        If Grd.Row = 0 Then Exit Sub
        If RecNos(Grd.Row - 1) <> 0 Then
            AdoRslt.Bookmark = RecNos(Grd.Row - 1)
            'Ergasia
            Ergasia(0) = 2
            'Company
            Gcode(0) = AdoRslt.Fields(0).Value
            ' Metabolh, Delete and Antigrafh differ only in the number stored in Ergasia(0), 2, 3
            ' or 4, before LbCompDt is shown as a child of Main.
            LbCompDt.MdiParent = Main
            LbCompDt.Show()
        End If
    End Sub

    Private Sub Delete()
        If Grd.Row = 0 Then Exit Sub
        If RecNos(Grd.Row - 1) <> 0 Then
            ' Nothing is opened unless the user confirms; No is the default button, so pressing
            ' Enter cancels.
            If MsgBox("ΠΡΟΣΟΧΗ !!!" & vbCr & vbCr & "Ολα τα στοιχεία της εταιρείας θα διαγραφούν.", MsgBoxStyle.Critical Or MsgBoxStyle.YesNo Or MsgBoxStyle.DefaultButton2, "Διαγραφή Εταιρείας") = MsgBoxResult.Yes Then
                AdoRslt.Bookmark = RecNos(Grd.Row - 1)
                'Ergasia
                Ergasia(0) = 3
                'Company
                Gcode(0) = AdoRslt.Fields(0).Value
                LbCompDt.MdiParent = Main
                LbCompDt.Show()
            End If
        End If
    End Sub

    Private Sub Epilogh()
        If Grd.Row = 0 Then Exit Sub
        If RecNos(Grd.Row - 1) <> 0 Then
            AdoRslt.Bookmark = RecNos(Grd.Row - 1)
            ' Scomp is set only when the form is in selection mode (CompSel); Gcode(0) is set
            ' either way.
            If CompSel Then Scomp = AdoRslt.Fields(0).Value
            Gcode(0) = AdoRslt.Fields(0).Value 'Ergasia Meta Apo IsodoA
            ' Field 14 is shown to the user as a notice when it holds anything but spaces.
            If Trim(AdoRslt.Fields(14).Value) <> "" Then
                MsgBox(Trim(AdoRslt.Fields(14).Value), MsgBoxStyle.Information, "ΠΡΟΣΟΧΗ")
            End If
            ' CheckOrism and Exodos both read AdoRslt's current record, so they must run while it
            ' still sits on the bookmarked row.
            CheckOrism()
            Exodos()
        End If
    End Sub

    Private Sub CheckOrism()
        Dim OrismRs As Recordset
        Dim SqlStr As String
        Dim LinStr As String
        OrismRs = New Recordset
        ' The check runs only when the working date Sdate falls in the current calendar year.
        If Not Year(Sdate) = Year(Now) Then Exit Sub
        LinStr = ""
        'Myonomo,Eponimo Eargazomenwn Ginetai ergasia pou apo orismo tous lhgei sthn trexousa myna
        SqlStr = "Select Ecode,Eepon,Eonoma,(Select Top 1 Dapol From ErgDates Where ErgDates.Ccode=Ergaz.Ccode And ErgDates.Ecode=Ergaz.Ecode And Left(Dapol,6)='" & Format(Sdate, "yyyyMM") & "') From Ergaz Where Eorism=1 And Ccode='" & Replace(AdoRslt.Fields(0).Value & "", "'", "''") & "' And Exists (Select Dapol From ErgDates Where ErgDates.Ccode=Ergaz.Ccode And ErgDates.Ecode=Ergaz.Ecode And Left(Dapol,6)='" & Format(Sdate, "yyyyMM") & "') " & _
                "Order By Eepon"
        ' Picks the selected company's employees with Eorism=1 that have an ErgDates Dapol whose
        ' first six characters match Sdate as yyyyMM; the subquery returns one such Dapol as the
        ' fourth column. Quotes in the company code are doubled so it stays inside its literal.
        OrismRs.Open(SqlStr, MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
        If OrismRs.RecordCount > 0 Then
            OrismRs.MoveFirst()
            Do
                ' Dapol is read as yyyyMMdd text and rebuilt as dd/MM/yyyy from characters 7-8,
                ' 5-6 and 1-4, one employee per line, surname first.
                LinStr = LinStr & Trim(OrismRs.Fields(1).Value) & " " & Trim(OrismRs.Fields(2).Value) & " - " & Mid(OrismRs.Fields(3).Value, 7, 2) & "/" & Mid(OrismRs.Fields(3).Value, 5, 2) & "/" & Mid(OrismRs.Fields(3).Value, 1, 4) & vbCrLf
                OrismRs.MoveNext()
            Loop Until OrismRs.EOF
        End If
        ' The message appears only if at least one employee matched.
        If LinStr <> "" Then
            MsgBox(LinStr, MsgBoxStyle.Information, "Λήξεις ορισμένου χρόνου")
        End If
        OrismRs.Close()
        OrismRs = Nothing
    End Sub

    Private Sub Grd_Enter(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles Grd.Enter
        ' Focus returns to the search box so typing always drives the search; the grid itself is
        ' worked through the toolbar and double-click.
        SrchTxt.Focus()
    End Sub

    Private Sub Grd_DblClick(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles Grd.DblClick
        ' Double-click acts like the first toolbar button.
        Epilogh()
    End Sub


    Private Sub Exodos()
        If CompSel Then
            If Scomp <> "" Then
                ' AdoRslt still sits on the record bookmarked by Epilogh, so its code and name go
                ' to the main status bar; an empty Scomp, as set by the exit button, clears it
                ' instead.
                Main.StbarArray(0).Items(0).Text = "Εταιρεία:" & Trim(AdoRslt.Fields(0).Value) & " " & Trim(AdoRslt.Fields(1).Value)
            Else
                Main.StbarArray(0).Items(0).Text = ""
            End If
        End If
        Me.Close()
    End Sub


    Private Sub FixGrd()
        Grd.Clear()
        Grd.Redraw = True
        ' Fifteen rows give the header plus the fourteen data rows that GetNext and RecNos assume.
        Grd.Cols = 5
        Grd.Rows = 15
        'Grid
        Grd.Height = VB6.TwipsToPixelsY(15 * (Grd.get_RowHeight(0) + Grd.GridLineWidth * VB6.TwipsPerPixelY) * Grd.Font.SizeInPoints / 10)
        Grd.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Tools.Height) + 20)
        Grd.Left = 0
        Grd.Row = 0
        Grd.Width = 0

        For I = 0 To Grd.Cols - 1
            Grd.Col = I
            Select Case I
                Case 0
                    Grd.Text = "Κωδικός"
                    ' Code and name columns get 148 twips per defined field character, e.g. a
                    ' 10-character field gives 1480 twips; the other widths are fixed.
                    Grd.set_ColWidth(I, AdoRslt.Fields(I).DefinedSize * 148)
                Case 1
                    Grd.Text = "Επωνυμία"
                    Grd.set_ColWidth(I, AdoRslt.Fields(I).DefinedSize * 148)
                Case 2
                    Grd.Text = "Κλείδωμα"
                    Grd.set_ColWidth(I, 1184)
                Case 3
                    Grd.Text = "Ενεργή"
                    Grd.set_ColWidth(I, 888)
                Case 4
                    Grd.Text = "Α.Μ. ΙΚΑ"
                    Grd.set_ColWidth(I, 2960)
            End Select
            Grd.set_ColAlignment(I, MSFlexGridLib.AlignmentSettings.flexAlignLeftTop)
            Grd.set_FixedAlignment(I, MSFlexGridLib.AlignmentSettings.flexAlignLeftTop)
            Grd.Width = VB6.TwipsToPixelsX(VB6.PixelsToTwipsX(Grd.Width) + Grd.get_ColWidth(I) + Grd.GridLineWidth * VB6.TwipsPerPixelY)
        Next I

        'Forma
        If Grd.Width > Me.ClientRectangle.Width Then
            ' The form is widened to fit the grid but never narrowed.
            Me.Width = Grd.Width + 20
        End If
        ' With an empty recordset only the headers are shown and RecNos is left untouched.
        If AdoRslt.BOF And AdoRslt.EOF Then Exit Sub
        'Dn den yparxoun eggrafes
        GetNext()
    End Sub

    Private Sub GetNext()

        Cnt = 0
        ' Fills data rows 1 to 14 from the current record onward, advancing the cursor once per
        ' filled row.
        Do While Cnt <> 14
            Cnt = Cnt + 1
            Grd.Row = Cnt
            Grd.Col = 0
            ' Selecting the whole row lets one Clip assignment write all five cells from the
            ' tab-separated string.
            Grd.RowSel = Cnt
            Grd.ColSel = Grd.Cols - 1
            LinStr = ""
            If Not AdoRslt.EOF Then
                RecNos(Cnt - 1) = AdoRslt.Bookmark
                For I = 0 To Grd.Cols - 1
                    Select Case I
                        Case 0
                            If AdoRslt.Fields(0).Value <> "" Then
                                LinStr = LinStr & AdoRslt.Fields(0).Value
                            End If
                        Case 1
                            If AdoRslt.Fields(1).Value <> "" Then
                                LinStr = LinStr & AdoRslt.Fields(1).Value
                            End If
                        Case 2
                            ' The lock column shows fields 5 and 6 as "a/b" only when field 5 is
                            ' non-zero; the next column shows field 4 zero as No and anything else
                            ' as Yes.
                            If AdoRslt.Fields(5).Value <> 0 Then
                                LinStr = LinStr & AdoRslt.Fields(5).Value & "/" & AdoRslt.Fields(6).Value
                            End If
                        Case 3
                            If AdoRslt.Fields(4).Value = 0 Then
                                LinStr = LinStr & "Οχι"
                            Else
                                LinStr = LinStr & "Ναι"
                            End If
                        Case 4
                            ' Up to 20 characters after the first "0001" in field 15 fill the last
                            ' column; without that marker the cell stays blank.
                            If InStr(1, AdoRslt.Fields(15).Value, "0001") Then
                                LinStr = LinStr & Mid(AdoRslt.Fields(15).Value, InStr(1, AdoRslt.Fields(15).Value, "0001") + 4, 20)
                            End If
                    End Select
                    'PIO KALO PANTA STO TEL.
                    LinStr = LinStr & vbTab
                Next I
                'EDO PETAMAI TO TELEYTEO TAB
                Grd.Clip = VB.Left(LinStr, Len(LinStr) - 1)
                ' After the loop the recordset sits just past the last shown row.
                AdoRslt.MoveNext()
            Else
                ' Zero marks the row as empty, which the edit actions and the paging checks rely
                ' on; four tabs blank all five cells.
                RecNos(Cnt - 1) = 0
                For I = 0 To Grd.Cols - 2
                    LinStr = LinStr & vbTab
                Next I
                Grd.Clip = LinStr
            End If
        Loop
        ' Selection is reset to the first data row, so callers wanting another row must set it
        ' afterwards.
        Grd.Row = 1
        Grd.Col = 0
        Grd.RowSel = 1
        Grd.ColSel = 4
        Grd.Refresh()

    End Sub

    Private Sub GetPrev()

        ' Steps back up to 14 records from the first shown one, then refills; e.g. from the 20th
        ' record it starts at the 6th, while from the 5th it reaches BOF and restarts at the
        ' first.
        If RecNos(0) = 0 Then Exit Sub
        AdoRslt.Bookmark = RecNos(0)
        Cnt = 0
        Do While (Not AdoRslt.BOF And Cnt <> 14)
            Cnt = Cnt + 1
            AdoRslt.MovePrevious()
        Loop
        If AdoRslt.BOF Then AdoRslt.MoveFirst()
        GetNext()

    End Sub

    Private Sub NextPage()
        ' An empty last row means the list ends on this page; otherwise the page starting after
        ' the 14th record is shown if one exists.
        If RecNos(13) = 0 Then Exit Sub
        AdoRslt.Bookmark = RecNos(13)
        AdoRslt.MoveNext()
        If Not AdoRslt.EOF Then
            GetNext()
        End If
    End Sub

    Private Sub NextRec()
        ' Scrolls by one record: only when a record follows the last shown row does the window
        ' restart at the record after the first shown one.
        If RecNos(13) = 0 Then Exit Sub
        AdoRslt.Bookmark = RecNos(13)
        AdoRslt.MoveNext()
        If AdoRslt.EOF Then Exit Sub
        AdoRslt.Bookmark = RecNos(0)
        AdoRslt.MoveNext()
        If Not AdoRslt.EOF Then
            GetNext()
        End If
    End Sub

    Private Sub PrevRec()
        ' Moves the window back one record, or redisplays from the first record when already at
        ' the start.
        If Not AdoRslt.BOF And RecNos(0) <> 0 Then
            AdoRslt.Bookmark = RecNos(0)
            AdoRslt.MovePrevious()
            If AdoRslt.BOF Then AdoRslt.MoveFirst()
            GetNext()
        End If
    End Sub
    Private Sub PrevPage()
        If AdoRslt.BOF Then Exit Sub
        GetPrev()
    End Sub


    Private Sub Tools_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button1.Click, Button2.Click, Button3.Click, Button4.Click, Button5.Click, Button6.Click, Button7.Click, Button8.Click, Button9.Click, Button10.Click, Button11.Click
        ' Buttons are told apart by their index in the owning tool strip, so the Case numbers
        ' follow the order of its items.
        Dim Button As ToolStripItem = CType(eventSender, ToolStripItem)
        LogOut = False
        Select Case Button.Owner.Items.IndexOf(Button)
            Case 0 : Epilogh()
            Case 1 : Eisagogh()
            Case 2 : Metabolh()
            Case 3 : Delete()
            Case 4 : PrtData()
            Case 5 : Antigrafh()
            Case 6 : PrevPage()
            Case 7
                ' At the top row, Up scrolls back one record and keeps row 1 selected.
                If Grd.Row > 1 Then
                    Grd.Row = Grd.Row - 1
                    Grd.RowSel = Grd.Row
                Else
                    Grd.Row = 1
                    Grd.RowSel = Grd.Row
                    PrevRec()
                End If
                Grd.Col = 0
                Grd.ColSel = 4
            Case 8
                ' At row 14, Down scrolls forward one record and reselects row 14, because GetNext
                ' resets the selection to row 1.
                If Grd.Row < 14 Then
                    Grd.Row = Grd.Row + 1
                    Grd.RowSel = Grd.Row
                Else
                    NextRec()
                    Grd.Row = 14
                    Grd.RowSel = Grd.Row
                End If
                Grd.Col = 0
                Grd.ColSel = 4
            Case 9 : NextPage()
            ' Exit clears the chosen company, so in selection mode Exodos blanks the status bar.
            Case 10 : Scomp = "" : Gcode(0) = "" : Exodos()
        End Select
    End Sub

    Private Sub Antigrafh()
        If Grd.Row = 0 Then Exit Sub
        If RecNos(Grd.Row - 1) <> 0 Then
            AdoRslt.Bookmark = RecNos(Grd.Row - 1)
            'Ergasia
            Ergasia(0) = 4
            'Company
            Gcode(0) = AdoRslt.Fields(0).Value
            LbCompDt.MdiParent = Main
            LbCompDt.Show()
        End If
    End Sub
End Class
