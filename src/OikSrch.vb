' Lets the user browse and pick rows of table Oik for one year and month, joined with Ergaz,
' Project and Jobs, showing fourteen at a time in a flex grid. GetRecs runs the query into a
' static read-only ADO recordset, and FixGrd and GetNext fill the grid. RecNos keeps the bookmark
' of each visible row, so paging, printing and selection can move the recordset back to the row
' the user points at. Picking a row writes a fixed-width key into Gcode(19) and closes the form,
' while Escape or Exit clears Gcode(19) first. The form closes itself when it is deactivated
' unless Deactiv has been cleared, and Reload lets PrtData skip the requery that reactivation
' would otherwise cause.
Imports VB = Microsoft.VisualBasic
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Partial Public Class OikSrch
	''' <summary>
	''' Reused for printing payment receipts; a new instance is created if the old one was disposed.
	''' </summary>
	Dim Ent As New Entypa
	''' <summary>
	''' Opened by GetRecs with a static, read-only cursor, which gives the bookmarks, MovePrevious
	''' and RecordCount that the paging code relies on; closed in FormClosing.
	''' </summary>
	Dim AdoRslt As New ADODB.Recordset
	Dim LinStr As String
    Dim I As Short
	''' <summary>
	''' Index 0 to 13 maps to grid row 1 to 14; a value of 0 marks a blank row with no record behind
	''' it.
	''' </summary>
	Dim RecNos(13) As Object 'Bookmarks για τις Εγγραφές που I=0 Till 13
	Dim Cnt As Byte
	''' <summary>
	''' When False, the next GetRecs keeps the current recordset and grid; GetRecs sets it back to
	''' True every time it runs.
	''' </summary>
	Dim Reload As Boolean 
	''' <summary>
	''' Window slot from FindNextWind; 255 means no slot, and the form is centred instead.
	''' </summary>
	Dim Pos As Byte
	Dim Deactiv As Boolean 'Για να αποφευχθεί infinite loop στο Deactivate

	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
		Me.MdiParent = Main
		Main.Show()
	End Sub
	
	Private Sub Etos_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Etos.SelectedIndexChanged
        GetRecs()
	End Sub
	
	Private Sub OikSrch_Deactivate(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Deactivate
		' With Deactiv False, one deactivation is allowed without closing, and the next line
		' re-arms the close.
		If Deactiv Then Close()
		Deactiv = True 'To πρώτο Activate κατά το Load
	End Sub
	
	Private Sub Mhnas_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Mhnas.SelectedIndexChanged
        GetRecs()
	End Sub
		
	Private Sub ForAll_Click(ByVal sender As Object, ByVal e As System.EventArgs)
		' Clicks on any control, except Buttons and controls whose names start with "Find", bring
		' this MDI child to the front.
		If Not VB.Left(sender.Name, 4) = "Find" And Not (TypeOf sender Is System.Windows.Forms.Button) Then
            Activate()
		End If
	End Sub
	
	Private Sub Frm_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Click
        Activate()
	End Sub
	
	Private Sub OikSrch_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		Dim X As Short
		Dim lstControls As New List(Of Control)
		' Walks the tab order with GetNextControl to collect the controls that get the shared
		' click handler.
		Dim curCtl As Control = Me.GetNextControl(Me, True)
		lstControls.Add(curCtl)
		While Not curCtl Is Nothing
			curCtl = Me.GetNextControl(curCtl, True)
            If Not curCtl Is Nothing Then lstControls.Add(curCtl)
		End While
		Dim ctl As Control
		For Each ctl In lstControls
			AddHandler ctl.Click, AddressOf ForAll_Click
		Next ctl
		' Arms close-on-deactivate from the start.
		Deactiv = True
        FindNextWind(False, Pos)
		If Pos = 255 Then
            Left = (MainClWid - Width) / 2
            Top = (MainClHei - Height) / 2
		Else
            ' Stored slot positions are in twips, so they are converted to pixels.
            Left = VB6.TwipsToPixelsX(WinPos(1, Pos).Left)
            Top = VB6.TwipsToPixelsY(WinPos(1, Pos).Top)
		End If
		For X = 2005 To 2050
			Etos.Items.Add(CStr(X))
		Next X
		For X = 0 To My.Application.OpenForms.Count - 1
			' If an OikDt form is open, its year and month are preselected; e.g. month text "3"
			' gives index 2. Each selection change fires GetRecs.
			If My.Application.OpenForms.Item(X).Name = "OikDt" Then
                Etos.SelectedIndex = Val(OikDt.Oetos.Text) - 2005
                If Val(OikDt.Omonth.Text) - 1 <= 12 Then Mhnas.SelectedIndex = Val(OikDt.Omonth.Text) - 1
				Exit For
			End If
		Next X
		For X = 0 To 13
            RecNos(X) = 0
		Next X
        FixColors(Me)
        LoadImages(Me, ImgLst, Tools)
        SrchTxt.AutoSize = False
        SrchTxt.Height = 20
        SrchTxt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        ' Hides toolbar items 1, 2, 3 and 5; Tools_ButtonClick acts only on indexes 0, 4 and 6 to
        ' 10.
        Tools.Items(1).Visible = False 
        Tools.Items(2).Visible = False 
        Tools.Items(3).Visible = False 
        Tools.Items(5).Visible = False 
        ' Makes sure the Activated handler that follows Load runs the query.
        Reload = True
	End Sub
	
	Private Sub OikSrch_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
		' Zeroes the stored position of the slot this form used.
		If Pos <> 255 Then
            WinPos(1, Pos).Top = 0 
            WinPos(1, Pos).Left = 0
		End If
		' Stops the Deactivate handler from calling Close again while the form is already closing.
		Deactiv = False
		AdoRslt.Close()
		AdoRslt = Nothing
	End Sub
	
	Private Sub OikSrch_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
		If Me.WindowState = FormWindowState.Minimized Then Exit Sub
        ' Requeries on every activation unless PrtData cleared Reload.
        GetRecs()
	End Sub
	
	Private Sub OikSrch_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
		
		If Shift = 0 Then
			Select Case KeyCode
				Case System.Windows.Forms.Keys.Enter 'ENTER
					eventArgs.Handled = True
                    Epilogh()
				Case System.Windows.Forms.Keys.Escape 'Escape
					eventArgs.Handled = True
                    Gcode(19) = ""
                    Exodos()
				Case System.Windows.Forms.Keys.Up 'Πάνω Βελάκι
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
					Grd.ColSel = 4
				Case System.Windows.Forms.Keys.Down 'Κάτω Βελάκι
					eventArgs.Handled = True
                    If Grd.Row < 14 Then
						Grd.Row = Grd.Row + 1
						Grd.RowSel = Grd.Row
					Else
						NextRec()
						' GetNext leaves row 1 selected, so the cursor is put back on the last
						' row.
						Grd.Row = 14
						Grd.RowSel = Grd.Row
					End If
					Grd.Col = 0
					Grd.ColSel = 4
				Case System.Windows.Forms.Keys.PageUp 'ΣΕΛΙΔΑ ΠΑΝΩ
					eventArgs.Handled = True
					PrevPage()
                Case System.Windows.Forms.Keys.PageDown 'ΣΕΛΙΔΑ ΚΑΤΩ
					eventArgs.Handled = True
                    NextPage()
                Case System.Windows.Forms.Keys.F7
                    eventArgs.Handled = True
                    PrtData()
            End Select
        End If
        If Shift = 2 And KeyCode = System.Windows.Forms.Keys.P Then PrtData()
    End Sub

    Private Sub Grd_MouseUpEvent(ByVal eventSender As System.Object, ByVal eventArgs As AxMSFlexGridLib.DMSFlexGridEvents_MouseUpEvent) Handles Grd.MouseUpEvent
        ' Button 2 is the right mouse button; PopSelected gives the 1-based position of the chosen
        ' menu entry.
        If eventArgs.button = 2 Then
            PopStr = "Εκτύπωση|Εξοδος|" : LbPopUp.ShowDialog()
            Select Case PopSelected
                Case 1
                    PrtData()
                Case 2
                    Gcode(19) = ""
                    Exodos()
            End Select
        End If
    End Sub
	
	Private Sub PrtData()
		' Prevents the popup and print windows from causing a requery or closing this form once
		' they take focus.
		Reload = False
		Deactiv = False
        PopStr = "Μισθοδοτική Κατάσταση|Αποδείξεις Πληρωμών|Λογιστικό Αρθρο|Εξοδος|" : LbPopUp.ShowDialog()
		' 4 is the Exit entry and 0 means nothing was chosen.
		If PopSelected = 4 Or PopSelected = 0 Then Exit Sub
		Select Case PopSelected
			Case 1
				'Εκτύπωση Μισθοδοτικής Κατάστασης
                If Grd.Row = 0 Then Exit Sub
                ' A bookmark of 0 means the selected row is blank, so nothing is printed. Fields
                ' by query position: 4 year, 5 month, 6 Oapod, 7 Ccode, 8 Pcode, 9 Jcode, 10
                ' Ecode.
                If RecNos(Grd.Row - 1) <> 0 Then
                    AdoRslt.Bookmark = RecNos(Grd.Row - 1)
                    PrtOikMisthKat(AdoRslt.Fields(7).Value, AdoRslt.Fields(7).Value, "", AdoRslt.Fields(8).Value, AdoRslt.Fields(8).Value, "", AdoRslt.Fields(4).Value, AdoRslt.Fields(5).Value, False, True, "", "", "")
                End If
			Case 2
                'Εκτύπωση Αποδείξεων Πληρωμών
                If Grd.Row = 0 Then Exit Sub
                If RecNos(Grd.Row - 1) <> 0 Then
                    AdoRslt.Bookmark = RecNos(Grd.Row - 1)
                    EntSel = 5 : EntAnt = 1 : EntShow = True : EntPdf = False : EntParat = False : EntProkat = False
                    EntApod = AdoRslt.Fields(6).Value
                    ' Codes are padded to 10 characters; e.g. Pcode "P1" gives EntRst "P1" + 8
                    ' spaces, written twice, then 10 asterisks: 30 characters in all.
                    EntRec = AdoRslt.Fields(7).Value + New String(Chr(32), 10 - Len(AdoRslt.Fields(7).Value))
                    EntRst = AdoRslt.Fields(8).Value + New String(Chr(32), 10 - Len(AdoRslt.Fields(8).Value))
                    EntRst = EntRst & EntRst & New String(Chr(42), 10)
                    EntEtos(0) = AdoRslt.Fields(4).Value
                    EntApo = AdoRslt.Fields(5).Value
                    ' The month is used as both the start and the end of the range.
                    EntEos = EntApo
                    If Ent.IsDisposed Then Ent = New Entypa
                    Ent.MdiParent = Main
                    Ent.Show()
                End If
            Case 3 'Εκτύπωση Λογιστικού Αρθρου
                If Grd.Row = 0 Then Exit Sub
                If RecNos(Grd.Row - 1) <> 0 Then
                    AdoRslt.Bookmark = RecNos(Grd.Row - 1)
                    PrtOikLogArth(AdoRslt.Fields(7).Value, AdoRslt.Fields(7).Value, "", AdoRslt.Fields(8).Value, AdoRslt.Fields(8).Value, "", AdoRslt.Fields(4).Value, AdoRslt.Fields(5).Value, False, "", "", "")
                End If
        End Select
    End Sub
	
	Private Sub SrchTxt_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles SrchTxt.KeyUp
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        ' Ignores modified keys, navigation keys handled by KeyDown, an empty box and an empty
        ' recordset.
        If Shift <> 0 Or AdoRslt.RecordCount <= 0 Or Trim(SrchTxt.Text) = "" Or KeyCode = System.Windows.Forms.Keys.Escape Or KeyCode = System.Windows.Forms.Keys.Up Or KeyCode = System.Windows.Forms.Keys.Down Or KeyCode = System.Windows.Forms.Keys.PageUp Or KeyCode = System.Windows.Forms.Keys.PageDown Then Exit Sub
		AdoRslt.MoveFirst()
		Do
			' Rows are sorted by surname, so the search stops at the first surname whose prefix of
			' the typed length sorts at or after the typed text in upper case. If none does, the
			' cursor reaches EOF and GetNext shows blank rows.
			If VB.Left(UCase(AdoRslt.Fields(2).Value), Len(SrchTxt.Text)) >= UCase(SrchTxt.Text) Then Exit Do
			AdoRslt.MoveNext()
		Loop Until AdoRslt.EOF
        GetNext()
	End Sub
	
	Private Sub Epilogh()
		If Grd.Row = 0 Then Exit Sub
		If RecNos(Grd.Row - 1) <> 0 Then
			AdoRslt.Bookmark = RecNos(Grd.Row - 1)
            ' Key layout: Ccode, Pcode, Jcode and Ecode each padded to 10 characters, then year,
            ' two-digit month and Oapod; e.g. year 2012, month 3, Oapod 0 ends in "2012030".
            Gcode(19) = AdoRslt.Fields(7).Value & New String(Chr(32), 10 - Len(AdoRslt.Fields(7).Value)) & AdoRslt.Fields(8).Value & New String(Chr(32), 10 - Len(AdoRslt.Fields(8).Value)) & AdoRslt.Fields(9).Value & New String(Chr(32), 10 - Len(AdoRslt.Fields(9).Value)) & AdoRslt.Fields(10).Value & New String(Chr(32), 10 - Len(AdoRslt.Fields(10).Value)) & CStr(AdoRslt.Fields(4).Value) & IIf(AdoRslt.Fields(5).Value <= 9, "0", "") & CStr(AdoRslt.Fields(5).Value) & CStr(AdoRslt.Fields(6).Value)
			Exodos()
		End If
	End Sub
	
	Private Sub Grd_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Grd.Enter
		' Keeps keyboard input in the search box; arrows and paging reach the form's KeyDown
		' handler instead.
		SrchTxt.Focus()
	End Sub
	
	Private Sub Grd_DblClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Grd.DblClick
		Epilogh()
	End Sub
		
	Private Sub Exodos()
		Close()
    End Sub

    Private Sub FixGrd()
        Grd.Clear()
        Grd.Redraw = True
        ' One header row plus the 14 data rows that RecNos covers.
        Grd.Cols = 5 : Grd.Rows = 15
        ' Total height of 15 rows in twips: row height plus grid line width converted to twips,
        ' scaled by font size / 10, then converted to pixels.
        Grd.Height = VB6.TwipsToPixelsY(15 * (Grd.RowHeight(0) + Grd.GridLineWidth * VB6.TwipsPerPixelY()) * Grd.Font.SizeInPoints / 10)
        Grd.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Tools.Height) + 20)
        Grd.Left = 0
        Grd.Row = 0
        ' Width is rebuilt column by column: each column's twip width plus one grid line is added.
        Grd.Width = 0
        For I = 0 To Grd.Cols - 1
            Grd.Col = I
            Select Case I
                Case 0
                    Grd.Text = "Οικοδομικό Εργο"
                    Grd.ColWidth(I) = 3920
                Case 1
                    Grd.Text = "Οικοδομική Φάση"
                    Grd.ColWidth(I) = 3640
                Case 2
                    Grd.Text = "Επώνυμο"
                    Grd.ColWidth(I) = 3360
                Case 3
                    Grd.Text = "Ονομα"
                    Grd.ColWidth(I) = 1400
                Case 4
                    Grd.Text = "Αποδοχές"
                    Grd.ColWidth(I) = 1400
            End Select
            Grd.ColAlignment(I) = 0 
            Grd.FixedAlignment(I) = 0 
            Grd.Width = VB6.TwipsToPixelsX(VB6.PixelsToTwipsX(Grd.Width) + Grd.ColWidth(I) + Grd.GridLineWidth * VB6.TwipsPerPixelY())
        Next I
        If Grd.Width > Me.ClientRectangle.Width Then Me.Width = Grd.Width + 20
        ' BOF and EOF together mean an empty result; otherwise the first page is drawn from the
        ' record just opened.
        If Not (AdoRslt.BOF And AdoRslt.EOF) Then GetNext()
    End Sub

    ''' <summary>
    ''' Fills grid rows 1 to 14 from the current record onward and leaves the cursor just past the
    ''' last row shown, or at EOF.
    ''' </summary>
    Private Sub GetNext()
        Cnt = 0
        'Ανάγνωση & Εμφάνιση των Επόμενων 14 Records
        Do Until Cnt = 14
            Cnt = Cnt + 1
            Grd.Row = Cnt : Grd.Col = 0
            Grd.RowSel = Cnt : Grd.ColSel = Grd.Cols - 1
            LinStr = ""
            If Not AdoRslt.EOF Then 'Εάν Υπάρχει η Εγγραφή
                RecNos(Cnt - 1) = AdoRslt.Bookmark
                For I = 0 To Grd.Cols - 1
                    Select Case I
                        Case 0, 1, 2, 3
                            ' Columns 0 to 3 show the first four query fields as they are; column
                            ' 4 shows one of two labels depending on whether Oapod is 0.
                            If Not IsDBNull(AdoRslt.Fields(I).Value) AndAlso AdoRslt.Fields(I).Value <> "" Then LinStr = LinStr + AdoRslt.Fields(I).Value
                        Case 4
                            If AdoRslt.Fields(6).Value = 0 Then
                                LinStr = LinStr + "Τακτικές"
                            Else
                                LinStr = LinStr + "Αναδρομικα"
                            End If
                    End Select
                    LinStr = LinStr + vbTab
                Next I
                ' Grd.Clip fills the selected row's five cells from tab-separated text, so the
                ' trailing tab is dropped.
                Grd.Clip = VB.Left(LinStr, Len(LinStr) - 1)
                AdoRslt.MoveNext()
            Else 'Δεν Υπάρχει η Εγγραφή
                RecNos(Cnt - 1) = 0
                ' Past EOF the row is cleared with four tabs, giving five empty cells.
                For I = 0 To Grd.Cols - 2
                    LinStr = LinStr + vbTab
                Next I
                Grd.Clip = LinStr
            End If
        Loop 
        Grd.Row = 1 : Grd.Col = 0
        Grd.RowSel = 1 : Grd.ColSel = 4
        Grd.Refresh()
    End Sub

    Private Sub GetPrev()
        If RecNos(0) = 0 Then Exit Sub
        AdoRslt.Bookmark = RecNos(0)
        Cnt = 0
        ' Moves up to 14 records back from the top row; e.g. a top record of 20 gives a page from
        ' record 6, and a top record of 5 hits BOF, then MoveFirst shows records 1 to 14.
        Do Until AdoRslt.BOF Or Cnt = 14
            Cnt = Cnt + 1
            AdoRslt.MovePrevious()
        Loop 
        If AdoRslt.BOF Then AdoRslt.MoveFirst()
        GetNext()
    End Sub

    Private Sub NextPage()
        ' Paging happens only if the last row is filled and another record follows it, so the last
        ' page is never empty.
        If RecNos(13) = 0 Then Exit Sub
        AdoRslt.Bookmark = RecNos(13)
        AdoRslt.MoveNext()
        If Not AdoRslt.EOF Then GetNext()
    End Sub

    Private Sub NextRec()
        If RecNos(13) = 0 Then Exit Sub
        AdoRslt.Bookmark = RecNos(13)
        AdoRslt.MoveNext()
        ' Scrolls by one record: drawing starts at the record after the current top row, but only
        ' when there is a record beyond row 14.
        If Not AdoRslt.EOF Then
            AdoRslt.Bookmark = RecNos(0)
            AdoRslt.MoveNext()
            If Not AdoRslt.EOF Then GetNext()
        End If
    End Sub

    Private Sub PrevRec()
        If Not AdoRslt.BOF And RecNos(0) <> 0 Then
            AdoRslt.Bookmark = RecNos(0)
            AdoRslt.MovePrevious()
            ' At the first record MovePrevious reaches BOF, and the same page is drawn again.
            If AdoRslt.BOF Then AdoRslt.MoveFirst()
            GetNext()
        End If
    End Sub

    Private Sub PrevPage()
        If Not AdoRslt.BOF Then GetPrev()
    End Sub

    Private Sub Tools_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button1.Click, Button2.Click, Button3.Click, Button4.Click, Button5.Click, Button6.Click, Button7.Click, Button8.Click, Button9.Click, Button10.Click, Button11.Click
        Dim ChosenButton As System.Windows.Forms.ToolStripItem = eventSender
        ' The item's position in its owning toolstrip selects the action, including hidden items
        ' in the count.
        Select Case ChosenButton.Owner.Items.IndexOf(ChosenButton)
            Case 0 'Επιλογή 
                Epilogh()
            Case 4 'Εκτύπωση
                PrtData()
            Case 6 'Προηγούμενη σελίδα
                PrevPage()
            Case 7 'Προηγούμενη εγγραφή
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
            Case 8 'Επόμενη εγγραφή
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
            Case 9 'Επόμενη σελίδα
                NextPage()
            Case 10 'Έξοδος
                Gcode(19) = ""
                Exodos()
        End Select
    End Sub

    Private Sub GetRecs()
        ' Any failing statement, such as the Close before the first open, is skipped by Resume
        ' Next.
        On Error GoTo L0
        SrchTxt.Text = ""
        If Reload Then
            AdoRslt.Close()
            Dim SqlStr As String
            ' Year and month come from the combos; the month is index + 1. Field order here fixes
            ' the Fields() indexes used throughout the form.
            SqlStr = "Select Project.Pper,Jobs.Jper,Ergaz.Eepon,Ergaz.Eonoma,Oik.Oetos,Oik.Omonth,Oik.Oapod,Oik.Ccode,Oik.Pcode,Oik.Jcode,Oik.Ecode From ((Oik Inner Join Ergaz On (Oik.Ecode=Ergaz.Ecode And Oik.Ccode=Ergaz.Ccode)) Inner Join Project On (Oik.Pcode=Project.Pcode And Oik.Ccode=Project.Ccode)) Left Outer Join Jobs On (Oik.Jcode=Jobs.Jcode) Where Oik.Oetos=" & Etos.Text & " And Oik.Omonth=" & CStr(Mhnas.SelectedIndex + 1)
            ' Optional company filter, with single quotes doubled for the SQL literal.
            If Not Scomp = "" Then SqlStr = SqlStr & " And Oik.Ccode='" & Replace(Scomp, "'", "''") & "'"
            ' Surname order is what the incremental search in SrchTxt_KeyUp depends on.
            SqlStr = SqlStr & " Order By Ergaz.Eepon,Oik.Oetos,Oik.Omonth,Oik.Oapod"
            AdoRslt.Open(SqlStr, MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
            FixGrd()
        End If
        Reload = True
        SrchTxt.Focus()
        On Error GoTo 0
        Exit Sub
L0:
        Resume Next
    End Sub
End Class
