' Browses the TamIst rows whose Icode equals Gcode(9), joined to Tam for Tper, in a 14-row flex
' grid, and opens TamIstDt to insert, change, delete or copy a row. Activated reopens a static
' read-only recordset. FixGrd and GetNext then fill the grid from the current cursor and store
' each shown row's bookmark in RecNos, so paging, one-row scrolling and the row actions can seek
' back to a record. Each row action sets Ergasia(10) to a mode from 1 to 4 and Gcode(10) to a key
' before showing TamIstDt. When this form is activated again the data is reloaded, unless PrtData
' cleared Reload first. Keys, toolbar buttons, the grid's popup menu and the search box all lead
' into the same few methods.
Option Strict Off
Option Explicit On
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Public Class TamIstSrch
	Inherits System.Windows.Forms.Form
	''' <summary>
	''' Tab-separated text of the grid row that GetNext is building.
	''' </summary>
	Dim LinStr As String
	''' <summary>
	''' Loop counter shared by Load, FixGrd and GetNext.
	''' </summary>
	Dim I As Short
	Dim AdoRslt As ADODB.Recordset = New ADODB.Recordset
	''' <summary>
	''' Bookmarks of the records shown in grid rows 1 to 14, at index grid row minus 1. A value of 0
	''' marks a blank row, and every row action checks for it before seeking.
	''' </summary>
	Dim RecNos(13) As Object
	''' <summary>
	''' Pos is the slot that FindNextWind picks in WinPos, with 255 meaning no slot. Cnt counts
	''' filled rows in GetNext and backward steps in GetPrev.
	''' </summary>
	Dim Index As Byte, Cnt As Byte, Pos As Byte
	''' <summary>
	''' When True, the next Activated reopens the recordset and redraws the grid. PrtData sets it
	''' False so that coming back from the print form keeps the current page.
	''' </summary>
	Dim Reload As Boolean
''' <summary>
''' Mode 1 needs no selected row; its key comes from TamDt's Tcode box.
''' </summary>
Private Sub Eisagogh()
    Ergasia(10) = 1
	Gcode(10) = TamDt.Tcode.Text
    TamIstDt.MdiParent = Main
    TamIstDt.Show()
End Sub
''' <summary>
''' Attached in Load to every control, so a click anywhere activates this form and so runs
''' Activated. Buttons and controls whose names start with "Find" are skipped.
''' </summary>
Private Sub ForAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
	If Strings.Left(sender.Name, 4) <> "Find" And (Not (TypeOf sender Is System.Windows.Forms.Button)) Then
		Activate()
	End If
End Sub
Private Sub Frm_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Click
	Activate()
End Sub

Private Sub TamIstSrch_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
    Dim ControlList As New System.Collections.Generic.List(Of Control)
    ' Walks the whole tab order with GetNextControl, collecting each control so the shared click
    ' handler can be attached.
    Dim NextCtl As Control = Me.GetNextControl(Me, True)
    ControlList.Add(NextCtl)
    While NextCtl IsNot Nothing
        NextCtl = Me.GetNextControl(NextCtl, True)
        If NextCtl IsNot Nothing Then ControlList.Add(NextCtl)
    End While
    For Each Ctl As Control In ControlList
        AddHandler Ctl.Click, AddressOf ForAll_Click
    Next
    ' Pos 255 means FindNextWind found no slot, so the form is centred in the main client area.
    ' Otherwise the saved position, stored in twips, is converted to pixels.
    FindNextWind(True, Pos)
    If Pos = 255 Then
        Left = ((MainClWid - Width) / 2)
        Top = ((MainClHei - Height) / 2)
    Else
        Left = VB6.TwipsToPixelsX(WinPos(0, Pos).Left)
        Top = VB6.TwipsToPixelsY(WinPos(0, Pos).Top)
    End If
    ' The first toolstrip item is hidden, so Tools_ButtonClick only acts on indexes 1 to 10.
    Tools.Items(0).Visible = False
    FixColors(Me)
    LoadImages(Me, ImgLst, Tools)
    SrchTxt.AutoSize = False
    SrchTxt.Height = 20
    SrchTxt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    ' Zero means no detail form has been opened from here yet. FormClosing closes TamIstDt only
    ' when this is nonzero.
    Ergasia(10) = 0
    For I = 0 To 13
        RecNos(I) = 0
    Next I
    ' Set so that the first activation loads the data.
    Reload = True
End Sub
Private Sub TamIstSrch_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
    ' Frees this form's window slot by zeroing its stored position.
    If Pos <> 255 Then
        WinPos(0, Pos).Top = 0
        WinPos(0, Pos).Left = 0
    End If
    AdoRslt.Close()
    AdoRslt = Nothing
    If Ergasia(10) Then TamIstDt.Close()
End Sub
Private Sub TamIstSrch_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
    Dim CmdStr As String
    
    ' A minimised form skips the reload, leaving Reload unchanged.
    If Me.WindowState = FormWindowState.Minimized Then Exit Sub
    
    On Error GoTo L0
    If Reload Then
        ' On the first activation the recordset has never been opened, so Close raises an error
        ' that L0 resumes past.
        AdoRslt.Close()
        ' Gcode(9) is embedded as a string literal with each quote doubled, so O'K becomes 'O''K'.
        CmdStr = "Select TamIst.*,Tam.Tper From TamIst Inner Join Tam On " & _
                                      "TamIst.Icode=Tam.Tcode Where TamIst.Icode='" & Replace(Gcode(9), "'", "''") & "' " & _
                                      "Order By Icode,Ietos,Imonth"
        ' The static, read-only cursor provides the RecordCount and bookmarks that paging, RecNos
        ' and the search rely on.
        AdoRslt.Open(CmdStr, MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
        SrchTxt.Text = ""
        ' After a change (2) or a delete (3), seeks to the bookmark saved for the selected grid
        ' row, so FixGrd draws from there. Modes 1 and 4 draw from the first record.
        If Ergasia(10) = 2 Or Ergasia(10) = 3 Then
            AdoRslt.Bookmark = RecNos(Grd.Row - 1)
        End If
        FixGrd()
    End If
    ' Restored so that any later activation reloads again.
    Reload = True
    SrchTxt.Focus()
    On Error GoTo 0
    Exit Sub
    
' If the error number equals that value and records exist, moves to the last record so the grid
' still has something to draw. Every error resumes at the statement after the one that failed.
L0:
    If Err.Number = -2147217906 Then
        If AdoRslt.RecordCount > 0 Then
            AdoRslt.MoveLast()
        End If
    End If
    Resume Next
End Sub
Private Sub TamIstSrch_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
    Dim KeyCode As Short = eventArgs.KeyCode
    ' Integer division by &H10000 leaves only the modifier bits: 1 Shift, 2 Ctrl, 4 Alt.
    ' Combinations add up, so Ctrl+Shift gives 3 and matches neither branch below.
    Dim Shift As Short = eventArgs.KeyData \ &H10000
    '----- Row And Col are Zero-Based.
    If Shift = 0 Then
        Select Case KeyCode
            Case System.Windows.Forms.Keys.Escape
                eventArgs.Handled = True
                Exodos()
            Case System.Windows.Forms.Keys.Enter
                Metabolh()
            ' Inside the page this only moves the highlight. On row 1 it stays on row 1 and
            ' PrevRec scrolls the window back by one record. ColSel 5 stretches the highlight over
            ' all six columns.
            Case System.Windows.Forms.Keys.Up
                eventArgs.Handled = True
                If Grd.Row > 1 Then
                    Grd.Row = Grd.Row - 1
                    Grd.RowSel = Grd.Row
                Else
                    Grd.Row = 1
                    Grd.RowSel = Grd.Row
                    PrevRec()
                End If
                Grd.Col = 0
                Grd.ColSel = 5
            ' At row 14, NextRec scrolls forward one record. The highlight is then put back on row
            ' 14, because GetNext leaves it on row 1.
            Case System.Windows.Forms.Keys.Down
                eventArgs.Handled = True
                If Grd.Row < 14 Then
                    Grd.Row = Grd.Row + 1
                    Grd.RowSel = Grd.Row
                Else
                    NextRec()
                    Grd.Row = 14
                    Grd.RowSel = Grd.Row
                End If
                Grd.Col = 0
                Grd.ColSel = 5
            Case System.Windows.Forms.Keys.PageUp
                eventArgs.Handled = True
                PrevPage()
            Case System.Windows.Forms.Keys.PageDown
                eventArgs.Handled = True
                NextPage()
            Case System.Windows.Forms.Keys.F2
                eventArgs.Handled = True
                Delete()
            Case System.Windows.Forms.Keys.F4
                eventArgs.Handled = True
                Metabolh()
            Case System.Windows.Forms.Keys.F5
                eventArgs.Handled = True
                Antigrafh()
            Case System.Windows.Forms.Keys.F6
                eventArgs.Handled = True
                Eisagogh()
            Case System.Windows.Forms.Keys.F7
                eventArgs.Handled = True
                PrtData()
        End Select
    End If
    
    ' Ctrl+P prints.
    If Shift = 2 And KeyCode = System.Windows.Forms.Keys.P Then
        PrtData()
    End If
End Sub
Private Sub Grd_DblClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Grd.DblClick
    Metabolh()
End Sub
Private Sub Grd_MouseUpEvent(ByVal eventSender As System.Object, ByVal eventArgs As AxMSFlexGridLib.DMSFlexGridEvents_MouseUpEvent) Handles Grd.MouseUpEvent
    ' Right button. The PopStr labels map in order to PopSelected 1 to 5; any other value,
    ' including the sixth label, closes the form.
    If eventArgs.button = 2 Then
        PopStr = "Εισαγωγή|Μεταβολή|Διαγραφή|Εκτύπωση|Αντιγραφή|Εξοδος|"
        LbPopUp.ShowDialog()
        Select Case PopSelected
            Case 1
                Eisagogh()
            Case 2
                Metabolh()
            Case 3
                Delete()
            Case 4
                PrtData()
            Case 5
                Antigrafh()
            Case Else
                Exodos()
        End Select
    End If
End Sub
Private Sub PrtData()
	Dim Tstr As String, PrtObj As New Lbprint, First As Boolean, SomeNo As String
	' Cleared so that reactivation after the print form keeps the current page.
	Reload = False
	First = True
    If AdoRslt.RecordCount > 0 Then
        PrtObj.MdiParent = Main
        PrtObj.Show()
        PrtObj.InitTitles("TamIstDt", "Ιστ.Ταμ.")

        ' Prints every record in the recordset, not just the page on screen.
        AdoRslt.MoveFirst()
        Do
            ' Only the first line shows field 0 padded to 8 and the last field (Tper) padded to
            ' 31. Later lines put 39 spaces there, because every row shares the code the query
            ' filtered on.
            If First Then
                Tstr = AdoRslt.Fields(0).Value & New String(" ", 8 - Len(AdoRslt.Fields(0).Value)) & AdoRslt.Fields(AdoRslt.Fields.Count - 1).Value & New String(" ", 31 - Len(AdoRslt.Fields(AdoRslt.Fields.Count - 1).Value))
            Else
                Tstr = New String(" ", 39)
            End If
            Tstr = Tstr & AdoRslt.Fields(1).Value & New String(" ", 5 - Len(AdoRslt.Fields(1).Value)) & AdoRslt.Fields(2).Value & New String(" ", 6 - Len(AdoRslt.Fields(2).Value))
            ' Each amount is its stored value divided by 100 (or by 10000 for the four-decimal
            ' ones), right-aligned in 9 characters plus a space. For example, 123456 gives
            ' "1234.56" with two spaces before it. 123456789 gives "1234567.89", which is 10
            ' characters, so it prints as nine asterisks.
            SomeNo = Format((AdoRslt.Fields(5).Value) / 100, "#####0.00")
            If Len(SomeNo) > 9 Then SomeNo = New String("*", 9)
            Tstr = Tstr & New String(" ", 9 - Len(SomeNo)) & SomeNo & " "
            SomeNo = Format((AdoRslt.Fields(6).Value) / 100, "#####0.00")
            If Len(SomeNo) > 9 Then SomeNo = New String("*", 9)
            Tstr = Tstr & New String(" ", 9 - Len(SomeNo)) & SomeNo & " "
            SomeNo = Format((AdoRslt.Fields(3).Value) / 100, "#####0.00")
            If Len(SomeNo) > 9 Then SomeNo = New String("*", 9)
            Tstr = Tstr & New String(" ", 9 - Len(SomeNo)) & SomeNo & " "
            SomeNo = Format((AdoRslt.Fields(4).Value) / 100, "#####0.00")
            If Len(SomeNo) > 9 Then SomeNo = New String("*", 9)
            Tstr = Tstr & New String(" ", 9 - Len(SomeNo)) & SomeNo & " "

            SomeNo = Format((AdoRslt.Fields(9).Value) / 10000, "####0.0000")
            If Len(SomeNo) > 9 Then SomeNo = New String("*", 9)
            Tstr = Tstr & New String(" ", 9 - Len(SomeNo)) & SomeNo & " "
            SomeNo = Format((AdoRslt.Fields(10).Value) / 10000, "####0.0000")
            If Len(SomeNo) > 9 Then SomeNo = New String("*", 9)
            Tstr = Tstr & New String(" ", 9 - Len(SomeNo)) & SomeNo & " "

            SomeNo = Format((AdoRslt.Fields(7).Value) / 100, "##,##0.00")
            If Len(SomeNo) > 9 Then SomeNo = New String("*", 9)
            Tstr = Tstr & New String(" ", 9 - Len(SomeNo)) & SomeNo & " "
            SomeNo = Format((AdoRslt.Fields(8).Value) / 100, "##,##0.00")
            If Len(SomeNo) > 9 Then SomeNo = New String("*", 9)
            Tstr = Tstr & New String(" ", 9 - Len(SomeNo)) & SomeNo & " "

            SomeNo = Format((AdoRslt.Fields(13).Value) / 100, "#####0.00")
            If Len(SomeNo) > 9 Then SomeNo = New String("*", 9)
            Tstr = Tstr & New String(" ", 9 - Len(SomeNo)) & SomeNo & " "
            SomeNo = Format((AdoRslt.Fields(14).Value) / 100, "#####0.00")
            If Len(SomeNo) > 9 Then SomeNo = New String("*", 9)
            Tstr = Tstr & New String(" ", 9 - Len(SomeNo)) & SomeNo & " "
            SomeNo = Format((AdoRslt.Fields(11).Value) / 100, "#####0.00")
            If Len(SomeNo) > 9 Then SomeNo = New String("*", 9)
            Tstr = Tstr & New String(" ", 9 - Len(SomeNo)) & SomeNo & " "
            SomeNo = Format((AdoRslt.Fields(12).Value) / 100, "#####0.00")
            If Len(SomeNo) > 9 Then SomeNo = New String("*", 9)
            Tstr = Tstr & New String(" ", 9 - Len(SomeNo)) & SomeNo & " "

            SomeNo = Format((AdoRslt.Fields(17).Value) / 10000, "#####0.0000")
            If Len(SomeNo) > 9 Then SomeNo = New String("*", 9)
            Tstr = Tstr & New String(" ", 9 - Len(SomeNo)) & SomeNo & " "
            SomeNo = Format((AdoRslt.Fields(18).Value) / 10000, "#####0.0000")
            If Len(SomeNo) > 9 Then SomeNo = New String("*", 9)
            Tstr = Tstr & New String(" ", 9 - Len(SomeNo)) & SomeNo & " "

            SomeNo = Format((AdoRslt.Fields(15).Value) / 100, "##,##0.00")
            If Len(SomeNo) > 9 Then SomeNo = New String("*", 9)
            Tstr = Tstr & New String(" ", 9 - Len(SomeNo)) & SomeNo & " "
            SomeNo = Format((AdoRslt.Fields(16).Value) / 100, "##,##0.00")
            If Len(SomeNo) > 9 Then SomeNo = New String("*", 9)
            Tstr = Tstr & New String(" ", 9 - Len(SomeNo)) & SomeNo & " "

            ' The second argument is the same key form that Metabolh builds for Gcode(10).
            PrtObj.PutLine(Tstr & "2    ", (AdoRslt.Fields(0).Value) & New String(" ", 4 - Len(AdoRslt.Fields(0).Value)) & CStr(AdoRslt.Fields(1).Value) & CStr(AdoRslt.Fields(2).Value))
            First = False
            AdoRslt.MoveNext()
        Loop Until AdoRslt.EOF = True
        ' The loop leaves the cursor at EOF. Seeking to the last shown row and stepping past it
        ' restores the position GetNext left, so NextPage still continues. On a partly filled page
        ' RecNos(13) is 0 and the cursor stays at EOF, as GetNext had left it.
        If RecNos(13) <> 0 Then
            AdoRslt.Bookmark = RecNos(13)
            AdoRslt.MoveNext()
        End If
        PrtObj.FixTitles("Ευρετήριο Ιστορικού Ταμείων", 0, False)
        PrtObj.FixTitles("                                                     Σ τ α θ ε ρ ή      Δ ρ α χ μ ι κ ή   Π ο σ ο σ τ ι α ί α     Π λ α φ ό ν        Σ τ α θ ε ρ ή      Δ ρ α χ μ ι κ ή   Π ο σ ο σ τ ι α ί α     Π λ α φ ό ν     ", 1, False)
        PrtObj.FixTitles("Κωδικός|Περιγραφή                     |Ετος|Μήνας|Εργαζ/νου| Εργοδότη|Εργαζ/νου| Εργοδότη|Εργαζ/νου| " & "Εργοδότη|  Παλαιού|     Νέου|Εργαζ/νου| Εργοδότη|Εργαζ/νου| Εργοδότη|Εργαζ/νου| " & "Εργοδότη|  Παλαιού|     Νέου|", 2, True)
        PrtObj.Initprint(210, 3, 0.0!, 0, True, True, False, "", "Sample Company", "")
        PrtObj.PictPages()
    Else
        ' With no records, reports through ErrMess and opens no print form.
        ErrMess(18, "", "", 0)
    End If
End Sub
Private Sub Metabolh()
    ' Row 0 is the header. A 0 in RecNos means the selected row is blank.
    If Grd.Row = 0 Then Exit Sub
    If RecNos(Grd.Row - 1) <> 0 Then
        AdoRslt.Bookmark = RecNos(Grd.Row - 1)
        Ergasia(10) = 2
        ' The key is field 0 padded to 4, then fields 1 and 2. For example "AB", 2001 and 3 give
        ' "AB  20013".
        Gcode(10) = AdoRslt.Fields(0).Value & New String(" ", 4 - Len(AdoRslt.Fields(0).Value)) & CStr(AdoRslt.Fields(1).Value) & CStr(AdoRslt.Fields(2).Value)
        TamIstDt.MdiParent = Main
        TamIstDt.Show()
    End If
End Sub
Private Sub Delete()
    If Grd.Row = 0 Then Exit Sub
    If RecNos(Grd.Row - 1) <> 0 Then
        ' DefaultButton2 makes No the default answer. The removal itself is left to TamIstDt in
        ' mode 3.
        If MsgBox("ΠΡΟΣΟΧΗ !!!" & vbCr & vbCr & "Να διαγραφή η εγγραφή.", MsgBoxStyle.YesNo + MsgBoxStyle.Critical + MsgBoxStyle.DefaultButton2, "Διαγραφή Ιστορικού Ταμείου") = MsgBoxResult.Yes Then
            AdoRslt.Bookmark = RecNos(Grd.Row - 1)
            Ergasia(10) = 3
            Gcode(10) = AdoRslt.Fields(0).Value & New String(" ", 4 - Len(AdoRslt.Fields(0).Value)) & CStr(AdoRslt.Fields(1).Value) & CStr(AdoRslt.Fields(2).Value)
            TamIstDt.MdiParent = Main
            TamIstDt.Show()
        End If
    End If
End Sub
Private Sub Exodos()
	Me.Close()
End Sub
Private Sub FixGrd()
	Grd.Clear()
	Grd.Redraw = True
	Grd.Cols = 6
	' One header row plus 14 data rows, matching the 14 entries of RecNos.
	Grd.Rows = 15
	' Fifteen header-row heights, each plus one grid line in twips, scaled by font size over 10.
	' Example: 240 twips + 1 × 15 = 255, times 15 gives 3825 twips, which at a 10pt font and 15
	' twips per pixel is 255 pixels.
	Grd.Height = VB6.TwipsToPixelsY(15 * (Grd.RowHeight(0) + Grd.GridLineWidth * VB6.TwipsPerPixelY()) * (Grd.Font.SizeInPoints / 10))
	' Places the grid 20 twips below the toolbar.
	Grd.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Tools.Height) + 20)
	Grd.Left = 0
	Grd.Row = 0
	' Reset here so the loop can add up each column's width.
	Grd.Width = 0
	For I = 0 To Grd.Cols - 1
		Grd.Col = I
		Select Case I
			Case 0
				Grd.Text = "Ετος"
				Grd.ColWidth(0) = 592
			Case 1
				Grd.Text = "Μήνας"
				Grd.ColWidth(1) = 740
			Case 2
				Grd.Text = "Π ο σ ο σ τ ά "
				Grd.ColWidth(2) = 2220
			Case 3
				Grd.Text = "Π λ α φ ό ν"
				Grd.ColWidth(3) = 2516
			Case 4
				Grd.Text = "Δ ρ α χ μ ι κ έ ς"
				Grd.ColWidth(4) = 2516
			Case 5
				Grd.Text = "Σ τ α θ ε ρ έ ς"
				Grd.ColWidth(5) = 2516
        End Select
        Grd.ColAlignment(I) = 0
        Grd.FixedAlignment(I) = 0
        ' The column widths total 11100 twips. Adding one grid line per column (6 × 15 at 15 twips
        ' per pixel) gives 11190 twips, or 746 pixels.
        Grd.Width = VB6.TwipsToPixelsX(VB6.PixelsToTwipsX(Grd.Width) + Grd.ColWidth(I) + Grd.GridLineWidth * VB6.TwipsPerPixelY())
    Next I
	' Widens the form when the grid would not fit.
	If Grd.Width > Me.ClientRectangle.Width Then Me.Width = Grd.Width + 20
	' With an empty recordset, only the headers are drawn and every RecNos entry is set to
	' 0.
	If AdoRslt.BOF And AdoRslt.EOF Then
		For I = 0 To 13
			RecNos(I) = 0
		Next I
		Exit Sub
	End If
	' Fills the rows from wherever the cursor stands; Activated may already have positioned it.
	GetNext()
End Sub
''' <summary>
''' Fills grid rows 1 to 14 from the current cursor, moving forward one record per row. After the
''' last record, the remaining rows are blanked with a 0 in RecNos.
''' </summary>
Private Sub GetNext()
    Cnt = 0
    Do While Cnt <> 14
        Cnt = Cnt + 1
        Grd.Row = Cnt
        Grd.Col = 0
        ' Selecting the whole row lets one Clip assignment spread the tab-separated text across
        ' all six cells.
        Grd.RowSel = Cnt : Grd.ColSel = Grd.Cols - 1
        LinStr = ""
        If Not AdoRslt.EOF Then
            ' The bookmark is saved before MoveNext, so it points at the record drawn on this row.
            RecNos(Cnt - 1) = AdoRslt.Bookmark
            Dim SomeNo As String
            For I = 0 To Grd.Cols - 1
                Select Case I
                    Case 0
                        LinStr = LinStr & AdoRslt.Fields(1).Value
                    Case 1
                        LinStr = LinStr & AdoRslt.Fields(2).Value
                    Case 2
                        ' Each half of a grid cell is 8 characters wide. Here a value longer than
                        ' 8 makes the pad count negative, and New String throws. The amount
                        ' columns below trim to the rightmost 8 instead.
                        SomeNo = Format((AdoRslt.Fields(9).Value) / 10000, "#0.0000")
                        SomeNo = New String(" ", 8 - Len(SomeNo)) & SomeNo
                        LinStr = LinStr & SomeNo & " "

                        SomeNo = Format((AdoRslt.Fields(10).Value) / 10000, "#0.0000")
                        SomeNo = New String(" ", 8 - Len(SomeNo)) & SomeNo
                        LinStr = LinStr & SomeNo
                    Case 3
                        SomeNo = Format((AdoRslt.Fields(7).Value) / 100, "##0.00")
                        ' For example 123456789 gives "1234567.89", which is trimmed to
                        ' "34567.89".
                        If Len(SomeNo) > 8 Then SomeNo = Strings.Right(SomeNo, 8)
                        SomeNo = New String(" ", 8 - Len(SomeNo)) & SomeNo
                        LinStr = LinStr & SomeNo & " "

                        SomeNo = Format((AdoRslt.Fields(8).Value) / 100, "##0.00")
                        If Len(SomeNo) > 8 Then SomeNo = Strings.Right(SomeNo, 8)
                        SomeNo = New String(" ", 8 - Len(SomeNo)) & SomeNo
                        LinStr = LinStr & SomeNo
                    Case 4
                        SomeNo = Format((AdoRslt.Fields(3).Value) / 100, "##0.00")
                        If Len(SomeNo) > 8 Then SomeNo = Strings.Right(SomeNo, 8)
                        SomeNo = New String(" ", 8 - Len(SomeNo)) & SomeNo
                        LinStr = LinStr & SomeNo & " "

                        SomeNo = Format((AdoRslt.Fields(4).Value) / 100, "##0.00")
                        If Len(SomeNo) > 8 Then SomeNo = Strings.Right(SomeNo, 8)
                        SomeNo = New String(" ", 8 - Len(SomeNo)) & SomeNo
                        LinStr = LinStr & SomeNo
                    Case 5
                        SomeNo = Format((AdoRslt.Fields(5).Value) / 100, "##0.00")
                        If Len(SomeNo) > 8 Then SomeNo = Strings.Right(SomeNo, 8)
                        SomeNo = New String(" ", 8 - Len(SomeNo)) & SomeNo
                        LinStr = LinStr & SomeNo & " "

                        SomeNo = Format((AdoRslt.Fields(6).Value) / 100, "##0.00")
                        If Len(SomeNo) > 8 Then SomeNo = Strings.Right(SomeNo, 8)
                        SomeNo = New String(" ", 8 - Len(SomeNo)) & SomeNo
                        LinStr = LinStr & SomeNo
                End Select
                LinStr = LinStr & vbTab
            Next I


            ' Drops the trailing tab added after the last column.
            Grd.Clip = Strings.Left(LinStr, Len(LinStr) - 1)
            ' When the loop ends, the cursor sits just past the last shown record, or at EOF.
            ' NextPage and PrtData depend on this.
            AdoRslt.MoveNext()
        Else
            RecNos(Cnt - 1) = 0
            ' Five tabs give six empty cells, clearing any text left from the previous page.
            For I = 0 To Grd.Cols - 2
                LinStr = LinStr & vbTab
            Next I
            Grd.Clip = LinStr
        End If
    Loop
	Grd.Row = 1 : Grd.Col = 0
	Grd.RowSel = 1 : Grd.ColSel = 5
	Grd.Refresh()
End Sub
Private Sub GetPrev()
	' Does nothing on an empty grid.
	If RecNos(0) = 0 Then Exit Sub
	AdoRslt.Bookmark = RecNos(0)
	Cnt = 0
	' Steps back up to 14 records from the top shown record. From the 20th record this lands on
	' the 6th, so the page shows records 6 to 19. From the 5th record, BOF is hit on the fifth
	' step and MoveFirst shows records 1 to 14.
	Do Until AdoRslt.BOF Or Cnt = 14
		Cnt = Cnt + 1
		AdoRslt.MovePrevious()
	Loop 
	If AdoRslt.BOF Then AdoRslt.MoveFirst()
	Call GetNext()
End Sub
Private Sub NextPage()
	' Continues from where the last fill left the cursor. At EOF nothing is left, so the page
	' stays as it is.
	If Not AdoRslt.EOF Then
        Call GetNext()
    End If
End Sub
Private Sub NextRec()
	If Not AdoRslt.EOF Then
        ' Scrolls by one record: seek to the top row, step one forward, and redraw. The inner EOF
        ' check stops a scroll that would leave the page empty.
        AdoRslt.Bookmark = RecNos(0)
        AdoRslt.MoveNext()
        If Not AdoRslt.EOF Then Call GetNext()
    End If
End Sub
Private Sub PrevRec()
	' On the first record, MovePrevious hits BOF and MoveFirst redraws the same page.
	If Not AdoRslt.BOF And RecNos(0) <> 0 Then
        AdoRslt.Bookmark = RecNos(0)
        AdoRslt.MovePrevious()
        If AdoRslt.BOF Then AdoRslt.MoveFirst()
        Call GetNext()
    End If
End Sub
Private Sub PrevPage()
	If Not AdoRslt.BOF Then
        Call GetPrev()
    End If
End Sub
Private Sub Tools_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button11.Click, Button10.Click, Button9.Click, Button8.Click, Button7.Click, Button6.Click, Button5.Click, Button4.Click, Button3.Click, Button2.Click, Button1.Click
    Dim ButtonSender As System.Windows.Forms.ToolStripItem = eventSender
    ' Items are addressed by their position in the toolstrip. Cases 7 and 8 repeat the Up and Down
    ' key logic from KeyDown.
    Select Case ButtonSender.Owner.Items.IndexOf(ButtonSender)
        Case 1
            Eisagogh()
        Case 2
            Metabolh()
        Case 3
            Delete()
        Case 4
            PrtData()
        Case 5
            Antigrafh()
        Case 6
            PrevPage()
        Case 7
            If Grd.Row > 1 Then
                Grd.Row = Grd.Row - 1
                Grd.RowSel = Grd.Row
            Else
                Grd.Row = 1
                Grd.RowSel = Grd.Row
                PrevRec()
            End If
            Grd.Col = 0
            Grd.ColSel = 5
        Case 8
            If Grd.Row < 14 Then
                Grd.Row = Grd.Row + 1
                Grd.RowSel = Grd.Row
            Else
                NextRec()
                Grd.Row = 14
                Grd.RowSel = Grd.Row
            End If
            Grd.Col = 0
            Grd.ColSel = 5
        Case 9
            NextPage()
        Case 10
            Exodos()
    End Select
End Sub
Private Sub Antigrafh()
    If Grd.Row = 0 Then Exit Sub
    If RecNos(Grd.Row - 1) <> 0 Then
        AdoRslt.Bookmark = RecNos(Grd.Row - 1)
        Ergasia(10) = 4
        Gcode(10) = AdoRslt.Fields(0).Value & New String(" ", 4 - Len(AdoRslt.Fields(0).Value)) & CStr(AdoRslt.Fields(1).Value) & CStr(AdoRslt.Fields(2).Value)
        TamIstDt.MdiParent = Main
        TamIstDt.Show()
    End If
End Sub
Private Sub SrchTxt_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles SrchTxt.KeyUp
    Dim KeyCode As Short = eventArgs.KeyCode
    Dim Shift As Short = eventArgs.KeyData \ &H10000
    ' Ignores keys with any modifier, navigation keys, Escape, blank text and an empty recordset.
    If Shift <> 0 Or AdoRslt.RecordCount <= 0 Or Trim(SrchTxt.Text) = "" Or _
       KeyCode = System.Windows.Forms.Keys.Escape Or KeyCode = System.Windows.Forms.Keys.Up Or _
       KeyCode = System.Windows.Forms.Keys.Down Or KeyCode = System.Windows.Forms.Keys.PageUp Or _
       KeyCode = System.Windows.Forms.Keys.PageDown Then Exit Sub

    AdoRslt.MoveFirst()
    Do While Not AdoRslt.EOF
        ' Linear scan from the first record for the first one whose field 1 is at least the typed
        ' number. Val reads leading digits only, so "20ab" searches for 20. With no match the
        ' cursor ends at EOF and GetNext blanks every row.
        If AdoRslt.Fields(1).Value >= Val(SrchTxt.Text) Then Exit Do
        AdoRslt.MoveNext()
    Loop
    GetNext()
End Sub
Private Sub Grd_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Grd.Enter
    ' Sends focus back to the search box, so typing keeps feeding the search while mouse clicks
    ' still move the grid's selected row.
    SrchTxt.Focus()
End Sub
End Class
