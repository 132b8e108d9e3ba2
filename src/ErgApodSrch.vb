' Shows, in a 15-row flex grid, the ErgIst rows for one Ccode/Ecode pair taken from
' Lbprog.Gcode(11), fourteen records per page. Activated opens a static read-only recordset, and
' FixGrd builds the headers and calls GetNext. GetNext fills the page and stores each shown
' record's bookmark in RecNos, so that paging and the row actions can reposition the recordset.
' Keys, toolbar buttons, double-click and the right-click popup all lead to the same actions.
' Eisagogh, Metabolh, Delete and Antigrafh set Lbprog.Ergasia(13) to 1–4 and Lbprog.Gcode(13) to a
' key before showing ErgApodDt.
Option Strict Off
Option Explicit On

Public Class ErgApodSrch
	Inherits System.Windows.Forms.Form
	''' <summary>
	''' LinStr holds the tab-separated text that GetNext builds for one grid row.
	''' </summary>
	Dim LinStr As String
	Dim I As Short
	''' <summary>
	''' Cnt is the grid row counter, running from 1 to 14, that GetNext and GetPrev share.
	''' </summary>
	Dim Cnt As Byte

    Dim AdoRslt As New ADODB.Recordset
    ''' <summary>
    ''' RecNos holds the bookmarks of the records shown in grid rows 1–14, at index row − 1. A value
    ''' of 0 marks a blank row, and the actions and paging methods test for it before setting
    ''' AdoRslt.Bookmark.
    ''' </summary>
    Dim RecNos(13) As Object

	''' <summary>
	''' When Reload is False, the next Activated event keeps the current recordset and grid instead
	''' of requerying. Activated then sets it back to True.
	''' </summary>
	Dim Reload As Boolean

	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
		MdiParent = Main
		Main.Show()
	End Sub

    Private Sub Eisagogh()

        ' Mode 1 goes with an empty key. The other actions set modes 2, 3 and 4 and build a key
        ' from the selected record.
        Lbprog.Ergasia(13) = 1
        Lbprog.Gcode(13) = ""

        ErgApodDt.MdiParent = Main
        ErgApodDt.Show()

    End Sub
    Private Sub ForAll_Click(ByVal sender As Object, ByVal e As EventArgs)
        ' Clicks on child controls bring the form forward inside the MDI parent. Buttons and
        ' controls whose name starts with "Find" are excluded.
        If Strings.Left(sender.Name, 4) <> "Find" And Not TypeOf sender Is Button Then
            Activate()
        End If
    End Sub
	Private Sub Frm_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Click
        Activate()
    End Sub

    'UPGRADE_WARNING: Event ErgApodSrch.Activate may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
    'UPGRADE_WARNING: Event ErgApodSrch.Deactivate may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
    Private Sub ErgApodSrch_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim SelfCtrls = New List(Of Control)
        ' Walking the tab order with GetNextControl visits every descendant control, so each one
        ' gets the ForAll_Click handler.
        Dim ctl As Control = Me.GetNextControl(Me, True)

        'add the child controls to the list
        SelfCtrls.Add(ctl)
        Do While Not ctl Is Nothing
            ctl = Me.GetNextControl(ctl, True)
            If Not ctl Is Nothing Then SelfCtrls.Add(ctl)
        Loop

        For Each ctl1 As Control In SelfCtrls
            AddHandler ctl1.Click, AddressOf ForAll_Click
        Next
        Me.Left = (MainClWid - Me.Width) / 2
		Me.Top = (MainClHei - Me.Height) / 2
		FixColors(Me)
		LoadImages(Me, ImgLst, Tools)
		' Setting Reload to True makes the first Activated event open the recordset and fill the
		' grid.
		Reload = True
		' Ergasia(13) stays 0 until an action opens ErgApodDt, and FormClosing tests it before
		' closing that form.
		Lbprog.Ergasia(13) = 0
		' Every bookmark starts at 0, so the actions ignore all rows until the grid has been
		' filled.
		For I = 0 To 13
			RecNos(I) = 0
		Next I
        ' Item 0 of the toolbar is hidden, and Tools_ButtonClick maps items 1–10 to actions.
        Tools.Items(0).Visible = False
	End Sub

    Private Sub ErgApodSrch_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If IsDisposed Then Exit Sub
        AdoRslt.Close()

        AdoRslt = Nothing

        ' ErgApodDt is closed together with this form only if one of the actions set Ergasia(13).
        If Lbprog.Ergasia(13) <> 0 Then ErgApodDt.Close()

    End Sub

	Private Sub ErgApodSrch_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated

		' On first activation the recordset is not open yet, so it is closed only when open. Any
		' other error is shown.
		On Error GoTo SkipAll

        If Reload Then
            ' Closing before reopening lets each reactivation, for example on return from
            ' ErgApodDt, requery and show current data.
            If AdoRslt.State <> ADODB.ObjectStateEnum.adStateClosed Then AdoRslt.Close()

            ' Gcode(11) holds Ccode in characters 1–10 and Ecode in characters 11–20. Each part is
            ' trimmed and its single quotes are doubled so the value stays inside the SQL literal;
            ' for example, "O'K" becomes 'O''K'. The static cursor is what allows bookmarks and
            ' MovePrevious.
            AdoRslt.Open("Select ErgIst.*,Orario.Oper From ErgIst Left Outer Join " & _
                    "Orario On ErgIst.Iorario=Orario.Ocode Where Ccode='" & Replace(Trim(Mid(Lbprog.Gcode(11), 1, 10)), "'", "''") & "' And Ecode='" & _
                    Replace(Trim(Mid(Lbprog.Gcode(11), 11, 10)), "'", "''") & "' Order By Ccode,Ecode,Ietos,Imon", Lbmodule.MisCon, _
                    ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
            FixGrd()
        End If
        ' After a skipped reload, such as the one following PrtData, later activations requery
        ' again.
        Reload = True
        On Error GoTo 0
        Exit Sub

SkipAll:
        MsgBox(Err.Description, MsgBoxStyle.Critical, Me.Text)
	End Sub

	Private Sub ErgApodSrch_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		' Dividing KeyData by &H10000 leaves only the modifier bits. For Ctrl+P, KeyData is
		' &H20000 + &H50, so Shift is 2 and KeyCode is P.
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		If Shift = 0 Then
				Select Case KeyCode
					Case System.Windows.Forms.Keys.Escape
						eventArgs.Handled = True
						Lbprog.Gcode(13) = ""
						Exodos()
					Case System.Windows.Forms.Keys.Return
						eventArgs.Handled = True
						Metabolh()
					Case System.Windows.Forms.Keys.Up
						eventArgs.Handled = True
						' Row 0 is the header. Pressing Up on row 1 keeps the cursor there and
						' shifts the page back one record through PrevRec.
						If Grd.Row > 1 Then
							Grd.Row = Grd.Row - 1
							Grd.RowSel = Grd.Row
						Else
							Grd.Row = 1
							Grd.RowSel = Grd.Row
							PrevRec()
						End If
						' Selecting columns 0–6 highlights the whole row.
						Grd.Col = 0
						Grd.ColSel = 6
					Case System.Windows.Forms.Keys.Down
						eventArgs.Handled = True
						' Pressing Down on row 14 shifts the page forward one record through
						' NextRec and keeps row 14 selected.
						If Grd.Row < 14 Then
							Grd.Row = Grd.Row + 1
							Grd.RowSel = Grd.Row
						Else
							NextRec()
							Grd.Row = 14
							Grd.RowSel = Grd.Row
						End If
						Grd.Col = 0
						Grd.ColSel = 6
					Case System.Windows.Forms.Keys.PageUp
						eventArgs.Handled = True
						PrevPage()
					Case System.Windows.Forms.Keys.PageDown
						eventArgs.Handled = True
						NextPage()
					Case System.Windows.Forms.Keys.F2 'Instruct Delete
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
                    Case System.Windows.Forms.Keys.F7 'Instruct Print
                        eventArgs.Handled = True
                        PrtData()
                End Select
		End If
		If Shift = 2 And KeyCode = System.Windows.Forms.Keys.P Then
			PrtData()
		End If
	End Sub

	Private Sub Grd_DblClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Grd.DblClick
		Metabolh()
	End Sub

	Private Sub Grd_MouseUpEvent(ByVal eventSender As System.Object, ByVal eventArgs As AxMSFlexGridLib.DMSFlexGridEvents_MouseUpEvent) Handles Grd.MouseUpEvent
		Dim button As Short = eventArgs.Button
		If button = 2 Then
			' The popup entries, in this order, map to PopSelected values 1–6.
			PopStr = "Εισαγωγή|Μεταβολή|Διαγραφή|Εκτύπωση|Αντιγραφή|Εξοδος|"
			Call LbPopUp.ShowDialog()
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
                Case 6
                    Lbprog.Gcode(13) = "" : Exodos()
			End Select
		End If
	End Sub

    Private Sub PrtData()
        ' Reload is cleared so that the Activated event raised when printing returns does not
        ' requery and lose the page position.
        Reload = False
        Call LbEktyp.PrtErgApod(AdoRslt)
        ' Printing moves the cursor. When row 14 is filled, returning to its bookmark and stepping
        ' once puts the cursor after the page, where GetNext left it, so NextPage keeps working.
        If RecNos(13) <> 0 Then AdoRslt.Bookmark = RecNos(13) : AdoRslt.MoveNext()
    End Sub
    Private Sub Metabolh()
        ' Row 0 is the header, and RecNos is indexed by row − 1.
        If Grd.Row = 0 Then Exit Sub

        If RecNos(Grd.Row - 1) <> 0 Then
            AdoRslt.Bookmark = RecNos(Grd.Row - 1)
            Lbprog.Ergasia(13) = 2
            ' The key is field 0 padded to 10 characters, then field 1 padded to 10, then the text
            ' of fields 2 and 3. For example, "C1", "E7", 2020 and 3 give "C1" plus 8 spaces, "E7"
            ' plus 8 spaces, then "20203".
            Lbprog.Gcode(13) = AdoRslt.Fields(0).Value & New String(" ", 10 - Len(AdoRslt.Fields(0).Value)) & _
                    AdoRslt.Fields(1).Value & New String(" ", 10 - Len(AdoRslt.Fields(1).Value)) & _
                    CStr(AdoRslt.Fields(2).Value) & CStr(AdoRslt.Fields(3).Value)

            ErgApodDt.MdiParent = Main
            ErgApodDt.Show()

        End If
    End Sub
    Private Sub Delete()
		If Grd.Row = 0 Then Exit Sub
        If RecNos(Grd.Row - 1) <> 0 Then
            ' DefaultButton2 makes No the default answer.
            If MsgBox("ΠΡΟΣΟΧΗ !!!" & Chr(13) & Chr(13) & "Να διαγραφή η εγγραφή.", MsgBoxStyle.Critical + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "Διαγραφή Ιστορικού Εργαζόμενου") = MsgBoxResult.Yes Then


                AdoRslt.Bookmark = RecNos(Grd.Row - 1)

                ' No record is removed here. Mode 3 and the selected key are handed to ErgApodDt.
                Lbprog.Ergasia(13) = 3
                Lbprog.Gcode(13) = AdoRslt.Fields(0).Value & New String(" ", 10 - Len(AdoRslt.Fields(0).Value)) & _
                        AdoRslt.Fields(1).Value & New String(" ", 10 - Len(AdoRslt.Fields(1).Value)) & _
                        CStr(AdoRslt.Fields(2).Value) & CStr(AdoRslt.Fields(3).Value)

                ErgApodDt.MdiParent = Main
                ErgApodDt.Show()

            End If
        End If
    End Sub
    Private Sub Exodos()

        ' BeginInvoke defers Close until the key or popup handler that called Exodos has returned.
        BeginInvoke(New MethodInvoker(AddressOf Close))

    End Sub

	Private Sub FixGrd()

		' Seven columns and fifteen rows give a header plus the 14 data rows that match RecNos(0)
		' to RecNos(13).
		Grd.Clear()
		Grd.Redraw = True
		Grd.Cols = 7
		Grd.Rows = 15

		' The height is computed in twips as (header height + one grid line) × 15, scaled by font
		' size / 10. For example, (240 + 1 × 15) × 15 = 3825 twips at 10 pt.
		Grd.Height = VB6.TwipsToPixelsY((Grd.RowHeight(0) + Grd.GridLineWidth * VB6.TwipsPerPixelY()) * 15 * Grd.Font.SizeInPoints / 10)
        Grd.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Tools.Height) + 20)
		Grd.Left = 0
		Grd.Row = 0

		' The width is accumulated in twips, one column plus one grid line at a time, and
		' converted back to pixels each pass.
		Grd.Width = 0
		For I = 0 To Grd.Cols - 1
			Grd.Col = I
			Select Case I
                Case 0
                    Grd.Text = "Eτos"
                    Grd.ColWidth(I) = 592
                Case 1
                    Grd.Text = "Μήνας"
                    Grd.ColWidth(I) = 740
                Case 2
                    Grd.Text = "Αποδοχές"
                    Grd.ColWidth(I) = 1480
                Case 3
                    Grd.Text = "Ωρες"
                    Grd.ColWidth(I) = 1480
                Case 4
                    Grd.Text = "Σύμβαση"
                    Grd.ColWidth(I) = 1480
                Case 5
                    Grd.Text = "Τεκμ.Τακτ."
                    Grd.ColWidth(I) = 1480
                Case 6
                    Grd.Text = "Τεκμ.Αναδ."
                    Grd.ColWidth(I) = 1480
			End Select
			Grd.ColAlignment(I) = MSFlexGridLib.AlignmentSettings.flexAlignLeftTop
			Grd.FixedAlignment(I) = MSFlexGridLib.AlignmentSettings.flexAlignLeftTop
			Grd.Width = VB6.TwipsToPixelsX(VB6.PixelsToTwipsX(Grd.Width) + Grd.ColWidth(I) + Grd.GridLineWidth * VB6.TwipsPerPixelY())

		Next I

		If Grd.Width > Me.ClientRectangle.Width Then Me.Width = Grd.Width + 20

        ' With no records, the grid stays blank and all bookmarks are cleared, so the row actions
        ' do nothing.
        If Not AdoRslt.BOF And Not AdoRslt.EOF Then
            GetNext()
        Else
            For I = 0 To 13 : RecNos(I) = 0 : Next I
        End If

    End Sub
	''' <summary>
	''' GetNext fills rows 1–14 from the current cursor forward and leaves the cursor just past the
	''' last shown record, or at EOF.
	''' </summary>
	Private Sub GetNext()

        Cnt = 0
        Do While Cnt <> 14
            Cnt = Cnt + 1
            Grd.Row = Cnt
            Grd.Col = 0
            Grd.RowSel = Cnt
            Grd.ColSel = Grd.Cols - 1

            LinStr = ""
            If Not AdoRslt.EOF Then
                ' The bookmark is saved before MoveNext, so it points at the record shown in this
                ' row.
                RecNos(Cnt - 1) = AdoRslt.Bookmark
                For I = 0 To Grd.Cols - 1
                    Select Case I
                        Case 0, 1
                            LinStr = LinStr & CStr(AdoRslt.Fields(I + 2).Value)
                        Case 2, 4, 5, 6
                            ' These amounts are stored in hundredths and right-aligned to 10
                            ' characters. For example, 123456 becomes "1234.56", preceded by 3
                            ' spaces.
                            Dim Temp As String = Format(AdoRslt.Fields(I + 2).Value / 100, "######0.00")
                            Temp = New String(" ", 10 - Len(Temp)) & Temp
                            LinStr = LinStr & Temp
                        Case 3
                            ' The hours column is stored in thousandths, so 7500 is shown as
                            ' "7.500".
                            Dim Temp As String = Format(AdoRslt.Fields(I + 2).Value / 1000, "#####0.000")
                            Temp = New String(" ", 10 - Len(Temp)) & Temp
                            LinStr = LinStr & Temp
                    End Select
                    LinStr = LinStr & Chr(9)
                Next I
                ' Assigning Clip spreads the tab-separated text over the selected cells, and the
                ' final tab is dropped first.
                Grd.Clip = Strings.Left(LinStr, Len(LinStr) - 1)
                AdoRslt.MoveNext()
            Else
                ' Past the last record, the row gets bookmark 0 and six tabs, which blank all
                ' seven cells.
                RecNos(Cnt - 1) = 0
                For I = 0 To Grd.Cols - 2
                    LinStr = LinStr & Chr(9)
                Next I
                Grd.Clip = LinStr
            End If

        Loop

        Grd.Row = 1
        Grd.Col = 0
        Grd.RowSel = 1
        Grd.ColSel = 6

        Grd.Refresh()

	End Sub

	Private Sub GetPrev()

		' GetPrev steps back up to 14 records from the first shown one and stops at BOF. For
		' example, if the first shown record is the 5th, the fifth MovePrevious hits BOF,
		' MoveFirst follows, and the page starts at record 1.
		If RecNos(0) = 0 Then Exit Sub

        AdoRslt.Bookmark = RecNos(0)

		Cnt = 0
		Do Until AdoRslt.BOF Or Cnt = 14
			Cnt = Cnt + 1
            AdoRslt.MovePrevious()
		Loop

        If AdoRslt.BOF Then AdoRslt.MoveFirst()
		GetNext()

	End Sub
	Private Sub NextPage()

        ' After GetNext the cursor already sits past the page, so filling again shows the next 14
        ' records.
        If Not AdoRslt.EOF() Then GetNext()

    End Sub

    Private Sub NextRec()

		' NextRec restarts from the first shown record, steps one forward and refills, so the page
		' shifts by one. Nothing happens when the cursor is at EOF, as it is on a partly filled
		' last page.
		If AdoRslt.EOF() Then Exit Sub

        AdoRslt.Bookmark = RecNos(0)
        AdoRslt.MoveNext()

        If Not AdoRslt.EOF Then GetNext()

	End Sub

    Private Sub PrevRec()

        ' PrevRec steps one record before the first shown one, clamps to the first record at BOF,
        ' and refills.
        If Not AdoRslt.BOF And RecNos(0) <> 0 Then

            AdoRslt.Bookmark = RecNos(0)

            AdoRslt.MovePrevious()
            If AdoRslt.BOF Then AdoRslt.MoveFirst()

            GetNext()

        End If

    End Sub
	Private Sub PrevPage()

        If Not AdoRslt.BOF Then GetPrev()

    End Sub
    Private Sub Tools_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button1.Click, Button2.Click, Button3.Click, Button4.Click, Button5.Click, Button6.Click, Button7.Click, Button8.Click, Button9.Click, Button10.Click, Button11.Click
        Dim item As System.Windows.Forms.ToolStripItem = eventSender
        '--------------------------------------------------------------------
        Select Case item.Owner.Items.IndexOf(item)
            Case 1
                Eisagogh()
            Case 2
                Metabolh()
            Case 3 'Delete
                Delete()
            Case 4 'Print
                PrtData()
            Case 5 'Αντιγραφή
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
                Grd.ColSel = 6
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
                Grd.ColSel = 6
            Case 9
                NextPage()
            Case 10 'Exit
                Lbprog.Gcode(13) = "" : Exodos()
        End Select

    End Sub

    Private Sub Antigrafh()
        If Grd.Row = 0 Then Exit Sub

        If RecNos(Grd.Row - 1) <> 0 Then
            AdoRslt.Bookmark = RecNos(Grd.Row - 1)
            Lbprog.Ergasia(13) = 4
            Lbprog.Gcode(13) = AdoRslt.Fields(0).Value & New String(" ", 10 - Len(AdoRslt.Fields(0).Value)) & _
                    AdoRslt.Fields(1).Value & New String(" ", 10 - Len(AdoRslt.Fields(1).Value)) & _
                    CStr(AdoRslt.Fields(2).Value) & CStr(AdoRslt.Fields(3).Value)

            ErgApodDt.MdiParent = Main
            ErgApodDt.Show()

        End If
    End Sub
End Class
