Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Imports ADODB
Partial Public Class YpoSrch
	Inherits System.Windows.Forms.Form
	
	Dim LinStr As String
	Dim I As Short
	Dim AdoRslt As New Recordset
	''' <summary>
	''' Holds the bookmarks of the records in grid rows 1 to 14, at index Row - 1. A 0 marks a row
	''' past the end of the data. Every row action checks for 0 before using the slot.
	''' </summary>
	Dim RecNos(13) As Object
	Dim Cnt As Byte
	''' <summary>
	''' FindNextWind sets this to a window slot for this form, or to 255 when no slot is given.
	''' </summary>
	Dim Pos As Byte
	Dim Reload As Boolean
	
	
	Private Sub Eisagogh()
		
		' Mode 1 uses an empty key because there is no record yet. Activated does not restore a
		' bookmark for this mode.
		Lbprog.Ergasia(5) = 1
		
		Lbprog.Gcode(5) = ""
		
		YpoDt.MdiParent = Main
		YpoDt.Show()
		
	End Sub
	
	Private Sub ForAll_Click(ByVal sender As Object, ByVal e As System.EventArgs)
		
		
		' The expression reads as (Left(Name, 4) = "Find") = False. Controls whose name starts
		' with "Find" and Button controls do not activate the form on click.
		If VB.Left(sender.Name, 4) = "Find" = False And TypeOf sender Is Windows.Forms.Button = False Then
			Me.Activate()
		End If
		
	End Sub
	
	Private Sub Frm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Click
		
		Me.Activate()
		
	End Sub
	
	Private Sub YpoSrch_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		
		Dim AllForms As New List(Of System.Windows.Forms.Control)
		
		' Walks the controls in tab order so every one gets the shared click handler.
		Dim A As System.Windows.Forms.Control = Me.GetNextControl(Me, True)
		
		AllForms.Add(A)
		
		Do While Not A Is Nothing
			A = GetNextControl(A, True)
			If Not A Is Nothing Then
				AllForms.Add(A)
			End If
		Loop
		
		For Each A In AllForms
			AddHandler A.Click, AddressOf ForAll_Click
		Next 
		
		
		Lbprog.FindNextWind(True, Pos)
		
		' With no slot, the form is centred in the main window's client area. Otherwise it is
		' placed at the slot's stored position, which is kept in twips.
		If Pos = 255 Then
			Me.Left = ((Lbmodule.MainClWid) - Me.Width) / 2
			Me.Top = ((Lbmodule.MainClHei) - Me.Height) / 2
		Else
			Me.Left = VB6.TwipsToPixelsX(Lbprog.WinPos(0, Pos).Left)
			Me.Top = VB6.TwipsToPixelsY(Lbprog.WinPos(0, Pos).Top)
		End If
		
		Lbmodule.FixColors(Me)
		
		Lbmodule.LoadImages(Me, ImgLst, Tools)
		
		' Makes the first Activated open the recordset and fill the grid.
		Reload = True
		
		
		Lbprog.Ergasia(5) = 0
		
		' Starts every slot at 0 so row actions do nothing before the first fill.
		For I = 0 To 13
			RecNos(I) = 0
		Next I
		
	End Sub
	
	Private Sub YpoSrch_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' Zeroes the stored position of the slot this form took in Load.
        If Pos <> 255 Then

            Lbprog.WinPos(0, Pos).Top = 0
            Lbprog.WinPos(0, Pos).Left = 0

        End If

        If AdoRslt.State <> ObjectStateEnum.adStateClosed Then AdoRslt.Close()
        AdoRslt = Nothing

        ' A nonzero Ergasia(5) means the detail form was opened from here, so it is closed
        ' together with this one.
        If Lbprog.Ergasia(5) Then YpoDt.Close()

        Lbprog.Mload(5) = False


    End Sub

    Private Sub YpoSrch_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
        If Me.WindowState = FormWindowState.Minimized Then Exit Sub

        On Error GoTo Err_

        If Reload = True Then

            AdoRslt.Close()

            Dim LinStr As String = "Select Ypo.*,Company.Cepon From Ypo Inner Join Company On Ypo.Ccode = Company.Ccode "

            If Lbmodule.Scomp <> "" Then
                ' Single quotes in the company code are doubled before it is placed in the SQL
                ' text.
                LinStr = LinStr & "Where Ypo.Ccode='" & Replace(Lbmodule.Scomp, "'", "''") & "' "
            End If

            ' The Ccode, Ycode order is what the report's company grouping and the paging both
            ' rely on.
            LinStr = LinStr & "Order By Ypo.Ccode,Ycode"

            On Error Resume Next
            AdoRslt.Open(LinStr, MisCon, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)
            If Err.Number <> 0 Then
                MsgBox(Err.Description, MsgBoxStyle.Critical)
                On Error GoTo 0
                Exit Sub
            End If
            On Error GoTo Err_

            ' After an edit (2) or delete (3), the recordset has just been reopened and the
            ' bookmark saved for the selected grid row is applied to it. The page then starts at
            ' that record rather than at the first one. Insert (1) and copy (4) always reload from
            ' the first record.
            If Lbprog.Ergasia(5) = 2 Or Lbprog.Ergasia(5) = 3 Then

                'UPGRADE_WARNING: Couldn't resolve default property of object RecNos(). Click for more: 'ms-help://MS.VSCC.7.1.1033/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                AdoRslt.Bookmark = RecNos(Grd.Row - 1)

            End If

            FixGrd()

        End If

        ' This runs after the reload check, so a False set by PrtEyret skips only one reload, the
        ' one when focus comes back from the report window.
        Reload = True

        On Error GoTo 0
        Exit Sub

Err_:

        ' Only this error number is handled here. It moves to the last record if there is one, and
        ' Resume Next then carries on with the statement after the one that failed. If the
        ' bookmark restore failed, that statement is FixGrd, so the page starts at the last
        ' record.
        If Err.Number = -2147217906 Then
            'UPGRADE_WARNING: Couldn't resolve default property of object AdoRslt.RecordCount. Click for more: 'ms-help://MS.VSCC.7.1.1033/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
            If AdoRslt.RecordCount > 0 Then
                AdoRslt.MoveLast()
            End If
        End If

        Resume Next

    End Sub

    Private Sub YpoSrch_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim KeyCode As Integer = eventArgs.KeyCode
        ' KeyData divided by &H10000 leaves the modifier bits: Shift is 1, Control is 2 and Alt is
        ' 4. For example, Ctrl+P gives 2, while Ctrl+Shift+P gives 3 and does not print.
        Dim Shift As Integer = eventArgs.KeyData \ &H10000

        Select Case KeyCode

            Case System.Windows.Forms.Keys.Enter '13
                eventArgs.Handled = True
                ' When Mload(5) is set, Enter opens the record for editing. Otherwise it picks the
                ' record and closes the form.
                If Lbprog.Mload(5) = True Then

                    Metabolh()

                Else

                    Epilogh()

                End If
            Case System.Windows.Forms.Keys.Escape '27
                eventArgs.Handled = True
                Lbprog.Gcode(5) = ""
                Exodos()
            Case System.Windows.Forms.Keys.Up '38

                eventArgs.Handled = True

                'UPGRADE_WARNING: Couldn't resolve default property of object Grd.Row. Click for more: 'ms-help://MS.VSCC.7.1.1033/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                If Grd.Row > 1 Then

                    'UPGRADE_WARNING: Couldn't resolve default property of object Grd.Row. Click for more: 'ms-help://MS.VSCC.7.1.1033/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                    'UPGRADE_WARNING: Couldn't resolve default property of object Grd.Row. Click for more: 'ms-help://MS.VSCC.7.1.1033/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                    Grd.Row = Grd.Row - 1
                    'UPGRADE_WARNING: Couldn't resolve default property of object Grd.Row. Click for more: 'ms-help://MS.VSCC.7.1.1033/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                    'UPGRADE_WARNING: Couldn't resolve default property of object Grd.RowSel. Click for more: 'ms-help://MS.VSCC.7.1.1033/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                    Grd.RowSel = Grd.Row

                Else

                    'UPGRADE_WARNING: Couldn't resolve default property of object Grd.Row. Click for more: 'ms-help://MS.VSCC.7.1.1033/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                    Grd.Row = 1
                    'UPGRADE_WARNING: Couldn't resolve default property of object Grd.Row. Click for more: 'ms-help://MS.VSCC.7.1.1033/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                    'UPGRADE_WARNING: Couldn't resolve default property of object Grd.RowSel. Click for more: 'ms-help://MS.VSCC.7.1.1033/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                    Grd.RowSel = Grd.Row
                    ' Row is already 1 here, and GetNext inside PrevRec sets Row to 1 again after
                    ' scrolling.
                    PrevRec()

                End If

                'UPGRADE_WARNING: Couldn't resolve default property of object Grd.Col. Click for more: 'ms-help://MS.VSCC.7.1.1033/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                Grd.Col = 0
                'UPGRADE_WARNING: Couldn't resolve default property of object Grd.ColSel. Click for more: 'ms-help://MS.VSCC.7.1.1033/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                Grd.ColSel = 2

            Case System.Windows.Forms.Keys.Down ' 40

                eventArgs.Handled = True

                'UPGRADE_WARNING: Couldn't resolve default property of object Grd.Row. Click for more: 'ms-help://MS.VSCC.7.1.1033/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                If Grd.Row < 14 Then

                    'UPGRADE_WARNING: Couldn't resolve default property of object Grd.Row. Click for more: 'ms-help://MS.VSCC.7.1.1033/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                    'UPGRADE_WARNING: Couldn't resolve default property of object Grd.Row. Click for more: 'ms-help://MS.VSCC.7.1.1033/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                    Grd.Row = Grd.Row + 1
                    'UPGRADE_WARNING: Couldn't resolve default property of object Grd.Row. Click for more: 'ms-help://MS.VSCC.7.1.1033/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                    'UPGRADE_WARNING: Couldn't resolve default property of object Grd.RowSel. Click for more: 'ms-help://MS.VSCC.7.1.1033/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                    Grd.RowSel = Grd.Row

                Else

                    ' NextRec ends in GetNext, which leaves Row at 1. Row must be set to 14 after
                    ' the call, not before it, so the cursor stays on the bottom row.
                    NextRec()
                    'UPGRADE_WARNING: Couldn't resolve default property of object Grd.Row. Click for more: 'ms-help://MS.VSCC.7.1.1033/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                    Grd.Row = 14
                    'UPGRADE_WARNING: Couldn't resolve default property of object Grd.Row. Click for more: 'ms-help://MS.VSCC.7.1.1033/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                    'UPGRADE_WARNING: Couldn't resolve default property of object Grd.RowSel. Click for more: 'ms-help://MS.VSCC.7.1.1033/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                    Grd.RowSel = Grd.Row

                End If

                'UPGRADE_WARNING: Couldn't resolve default property of object Grd.Col. Click for more: 'ms-help://MS.VSCC.7.1.1033/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                Grd.Col = 0
                'UPGRADE_WARNING: Couldn't resolve default property of object Grd.ColSel. Click for more: 'ms-help://MS.VSCC.7.1.1033/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                Grd.ColSel = 2

            Case System.Windows.Forms.Keys.PageUp '33

                eventArgs.Handled = True
                PrevPage()

            Case System.Windows.Forms.Keys.PageDown '34

                eventArgs.Handled = True
                NextPage()

            Case System.Windows.Forms.Keys.F2 '113

                eventArgs.Handled = True
                Delete()

            Case System.Windows.Forms.Keys.F4 '115

                eventArgs.Handled = True
                Metabolh()

            Case System.Windows.Forms.Keys.F5 '116

                eventArgs.Handled = True
                Antigrafh()

            Case System.Windows.Forms.Keys.F6 ' 117

                eventArgs.Handled = True
                Eisagogh()

            Case System.Windows.Forms.Keys.F7 '118

                eventArgs.Handled = True
                PrtData()
        End Select

        ' Only Control with no other modifier prints. The Select above has already run for the
        ' same key.
        If Shift = 2 And KeyCode = System.Windows.Forms.Keys.P Then
            PrtData()
        End If

    End Sub

    Private Sub PrtData()

        Lbmodule.PopStr = "Ευρετήριο|Ελεγχοι Ανεμβολίαστων|Εξοδος|"
        LbPopUp.ShowDialog()

        ' PopSelected is the 1-based position of the chosen entry in PopStr.
        Select Case Lbmodule.PopSelected

            Case 1

                PrtEyret()

            Case 2

                'UPGRADE_WARNING: Couldn't resolve default property of object Grd.Row. Click for more: 'ms-help://MS.VSCC.7.1.1033/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                If Grd.Row = 0 Then Exit Sub

                'UPGRADE_WARNING: Couldn't resolve default property of object RecNos(). Click for more: 'ms-help://MS.VSCC.7.1.1033/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                If RecNos(Grd.Row - 1) <> 0 Then

                    'UPGRADE_WARNING: Couldn't resolve default property of object RecNos(). Click for more: 'ms-help://MS.VSCC.7.1.1033/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                    AdoRslt.Bookmark = RecNos(Grd.Row - 1)

                    ' This key uses the trimmed Ccode before padding to 10, unlike Gcode(5), which
                    ' pads the code untrimmed.
                    Lbprog.EntRec = Trim(AdoRslt.Fields(0).Value) & New String(" ", 10 - Len(Trim(AdoRslt.Fields(0).Value))) & AdoRslt.Fields(1).Value

                    IntAnebol.ShowDialog()

                End If

        End Select


    End Sub

    Private Sub PrtEyret()

        Dim LnPrint As New Lbprint

        Dim AdoComp As New Recordset

        ' Stops the next Activated from reopening the recordset and resetting the grid page while
        ' the report window is shown.
        Reload = False

        If AdoRslt.RecordCount > 0 Then

            LnPrint.MdiParent = Main
            LnPrint.Show()

            LnPrint.InitTitles("LbCompDt  YpoDt", "Εταιρεία  Υποκ/στημα")

            Dim LinStr As String
            Dim CcLine As String
            Dim Icode As String
            LinStr = ""
            AdoRslt.MoveFirst()

            Do

                ' LinStr holds the company code of the group being printed. A change starts a new
                ' group, and a separator line goes before every group except the first.
                If LinStr <> AdoRslt.Fields(0).Value Then

                    If LinStr <> "" Then LnPrint.PutLine(New String(" "c, 150) & "1^   ", "")

                    ' AdoComp is reused for both lookups, so it must be closed before it is opened
                    ' again.
                    AdoComp.Open("Select Cepon From Company Where Ccode='" & Replace(AdoRslt.Fields(0).Value & "", "'", "''") & "'", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)

                    If AdoComp.RecordCount > 0 Then
                        LnPrint.PutLine(CStr(AdoRslt.Fields(0).Value & New String(" "c, 11 - Len(AdoRslt.Fields(0).Value)) & AdoComp.Fields(0).Value & New String(" "c, 123 - Len(AdoComp.Fields(0).Value)) & "1    "), CStr(AdoRslt.Fields(0).Value))
                    End If

                    AdoComp.Close()

                    LinStr = AdoRslt.Fields(0).Value

                End If


                ' The Ika lookup by Fields(6) gives the name to print. If no row matches, a blank
                ' is printed instead.
                AdoComp.Open("Select Iper From Ika Where Icode='" & Replace(AdoRslt.Fields(6).Value & "", "'", "''") & "'", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
                If AdoComp.RecordCount > 0 Then
                    Icode = CStr(AdoComp.Fields(0).Value)
                Else
                    Icode = ""
                End If
                AdoComp.Close()

                ' The pads bring this line to 150 columns, matching the width passed to Initprint
                ' and the title columns below. Any field longer than its pad makes the count
                ' negative.
                LnPrint.PutLine(AdoRslt.Fields(1).Value & New String(" "c, 11 - Len(AdoRslt.Fields(1).Value)) & AdoRslt.Fields(2).Value & New String(" "c, 31 - Len(AdoRslt.Fields(2).Value)) & AdoRslt.Fields(3).Value & New String(" "c, 16 - Len(AdoRslt.Fields(3).Value)) & AdoRslt.Fields(4).Value & New String(" "c, 6 - Len(AdoRslt.Fields(4).Value)) & AdoRslt.Fields(5).Value & New String(" "c, 13 - Len(AdoRslt.Fields(5).Value)) & Icode & New String(" "c, 31 - Len(Icode)) & IIf(AdoRslt.Fields(7).Value = 0, "Οχι", "Ναι") & New String(" "c, 6) & AdoRslt.Fields(8).Value & New String(" "c, 7 - Len(AdoRslt.Fields(8).Value)) & AdoRslt.Fields(9).Value & New String(" "c, 11 - Len(AdoRslt.Fields(9).Value)) & AdoRslt.Fields(32).Value & New String(" "c, 15 - Len(AdoRslt.Fields(32).Value)) & "2    ", CStr(AdoRslt.Fields(0).Value & New String(" "c, 47 - Len(AdoRslt.Fields(0).Value)) & AdoRslt.Fields(0).Value & New String(" "c, 10 - Len(AdoRslt.Fields(0).Value)) & AdoRslt.Fields(1).Value & New String(" "c, 10 - Len(AdoRslt.Fields(1).Value))))

                ' Field 33 is printed as characters 1-2, 3-4 and 5-8 separated by slashes. If it
                ' is blank, 15 spaces are printed. Field 14 is cut to 26 characters and padded to
                ' 27, so at least one space always follows it.
                CcLine = New String(" "c, 11) & AdoRslt.Fields(10).Value & New String(" "c, 31 - Len(AdoRslt.Fields(10).Value)) & AdoRslt.Fields(13).Value & New String(" "c, 16 - Len(AdoRslt.Fields(13).Value)) & New String(" "c, 6) & AdoRslt.Fields(12).Value & New String(" "c, 13 - Len(AdoRslt.Fields(12).Value)) & AdoRslt.Fields(11).Value & New String(" "c, 31 - Len(AdoRslt.Fields(11).Value)) & Mid(AdoRslt.Fields(14).Value, 1, 26) & New String(" "c, 27 - Len(Mid(AdoRslt.Fields(14).Value, 1, 26))) & IIf(Trim(AdoRslt.Fields(33).Value) <> "", Mid(AdoRslt.Fields(33).Value, 1, 2) & "/" & Mid(AdoRslt.Fields(33).Value, 3, 2) & "/" & Mid(AdoRslt.Fields(33).Value, 5, 4) & "     ", New String(" "c, 15))
                ' The line is printed only if any of its fields has text. The 11-space lead and
                ' pads alone count as blank.
                If Trim(CcLine) <> "" Then
                    LnPrint.PutLine(CcLine & "3    ", "")
                End If

                CcLine = New String(" "c, 11) & AdoRslt.Fields(15).Value & New String(" "c, 31 - Len(AdoRslt.Fields(15).Value)) & AdoRslt.Fields(18).Value & New String(" "c, 16 - Len(AdoRslt.Fields(18).Value)) & New String(" "c, 6) & AdoRslt.Fields(17).Value & New String(" "c, 13 - Len(AdoRslt.Fields(17).Value)) & AdoRslt.Fields(16).Value & New String(" "c, 31 - Len(AdoRslt.Fields(16).Value)) & Mid(AdoRslt.Fields(19).Value, 1, 26) & New String(" "c, 27 - Len(Mid(AdoRslt.Fields(19).Value, 1, 26))) & New String(" "c, 15)
                If Trim(CcLine) <> "" Then
                    LnPrint.PutLine(CcLine & "3    ", CStr(AdoRslt.Fields(0).Value & New String(" "c, 47 - Len(AdoRslt.Fields(0).Value)) & AdoRslt.Fields(0).Value & New String(" "c, 10 - Len(AdoRslt.Fields(0).Value)) & AdoRslt.Fields(1).Value & New String(" "c, 10 - Len(AdoRslt.Fields(1).Value))))
                End If

                AdoRslt.MoveNext()

            Loop Until AdoRslt.EOF

            Dim T1 As String = "Ευρετήριο Υποκαταστημάτων Εταιρειών"


            LnPrint.FixTitles(T1, 0, False)

            LnPrint.FixTitles("Κωδικός   |Εταιρεία                                |", 1, True)

            LnPrint.FixTitles("Κωδικός   |Διεύθυνση                     |Πόλη           |Τ.Κ. |Τηλέφωνο    |Υποκατάστημα ΙΚΑ              |Κεντρικό|Παρ/μα|Τμήμα Λογ.|Αριθμός Πρωτοκ|", 2, True)
            LnPrint.FixTitles("          |Τεχνικός/Ιατρός Ασφαλείας     |Α.Φ.Μ.         |     |Τηλέφωνο    |Διεύθυνση                     |Παρατηρήσεις              |Ημερομηνία    |", 3, True)

            LnPrint.Initprint(150, 4, 0.0!, 0, True, True, False, "", "Example Company", "")

            LnPrint.PictPages()

        Else

            ' An empty recordset shows a message instead of opening a report window.
            Lbmodule.ErrMess(18, "", "", 0)

        End If

        AdoComp = Nothing

    End Sub

    Private Sub Metabolh()

        'UPGRADE_WARNING: Couldn't resolve default property of object Grd.Row. Click for more: 'ms-help://MS.VSCC.7.1.1033/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        If Grd.Row = 0 Then Exit Sub

        'UPGRADE_WARNING: Couldn't resolve default property of object RecNos(). Click for more: 'ms-help://MS.VSCC.7.1.1033/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        If RecNos(Grd.Row - 1) <> 0 Then

            'UPGRADE_WARNING: Couldn't resolve default property of object RecNos(). Click for more: 'ms-help://MS.VSCC.7.1.1033/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
            AdoRslt.Bookmark = RecNos(Grd.Row - 1)

            Lbprog.Ergasia(5) = 2

            ' The key is Ccode padded with spaces to 10 characters, followed by Ycode. For
            ' example, Ccode "AB" gives "AB" plus 8 spaces, then Ycode. This assumes Ccode is at
            ' most 10 characters, otherwise the pad count is negative.
            Lbprog.Gcode(5) = AdoRslt.Fields(0).Value & New String(" ", 10 - Len(AdoRslt.Fields(0).Value)) & AdoRslt.Fields(1).Value

            YpoDt.MdiParent = Main
            YpoDt.Show()

        End If

    End Sub

    Private Sub Delete()

        'UPGRADE_WARNING: Couldn't resolve default property of object Grd.Row. Click for more: 'ms-help://MS.VSCC.7.1.1033/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        If Grd.Row = 0 Then Exit Sub

        'UPGRADE_WARNING: Couldn't resolve default property of object RecNos(). Click for more: 'ms-help://MS.VSCC.7.1.1033/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        If RecNos(Grd.Row - 1) <> 0 Then

            ' No is the default button, so pressing Enter on the prompt does not go ahead.
            If MsgBox("ΠΡΟΣΟΧΗ !!!" & vbCr & vbCr & "Να διαγραφή η εγγραφή.", MsgBoxStyle.YesNo Or MsgBoxStyle.Critical Or MsgBoxStyle.DefaultButton2, "Διαγραφή Υποκαταστήματος") = MsgBoxResult.Yes Then

                'UPGRADE_WARNING: Couldn't resolve default property of object RecNos(). Click for more: 'ms-help://MS.VSCC.7.1.1033/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                AdoRslt.Bookmark = RecNos(Grd.Row - 1)

                ' Mode 3 together with the key is passed to the detail form, which is shown for
                ' the deletion.
                Lbprog.Ergasia(5) = 3

                Lbprog.Gcode(5) = AdoRslt.Fields(0).Value & New String(" ", 10 - Len(AdoRslt.Fields(0).Value)) & AdoRslt.Fields(1).Value

                YpoDt.MdiParent = Main
                YpoDt.Show()

            End If

        End If

    End Sub

    Private Sub Epilogh()

        'UPGRADE_WARNING: Couldn't resolve default property of object Grd.Row. Click for more: 'ms-help://MS.VSCC.7.1.1033/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        If Grd.Row = 0 Then Exit Sub

        'UPGRADE_WARNING: Couldn't resolve default property of object RecNos(). Click for more: 'ms-help://MS.VSCC.7.1.1033/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        If RecNos(Grd.Row - 1) <> 0 Then

            'UPGRADE_WARNING: Couldn't resolve default property of object RecNos(). Click for more: 'ms-help://MS.VSCC.7.1.1033/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
            AdoRslt.Bookmark = RecNos(Grd.Row - 1)

            Lbprog.Gcode(5) = AdoRslt.Fields(0).Value & New String(" ", 10 - Len(AdoRslt.Fields(0).Value)) & AdoRslt.Fields(1).Value

            ' Gcode(5) keeps the chosen key after the form closes. Escape and Exit clear it
            ' instead.
            Exodos()

        End If

    End Sub

    Private Sub Grd_DblClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Grd.DblClick

        If Lbprog.Mload(5) = True Then

            Metabolh()

        Else

            Epilogh()

        End If

    End Sub

    Private Sub Exodos()

        ' Closing is posted to run after the current key, click or menu handler returns, rather
        ' than in the middle of it.
        Me.BeginInvoke(New System.Windows.Forms.MethodInvoker(AddressOf Me.Close))

    End Sub

    Private Sub FixGrd()

        Grd.Clear()
        'UPGRADE_WARNING: Couldn't resolve default property of object Grd.Redraw. Click for more: 'ms-help://MS.VSCC.7.1.1033/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        Grd.Redraw = True

        'UPGRADE_WARNING: Couldn't resolve default property of object Grd.Cols. Click for more: 'ms-help://MS.VSCC.7.1.1033/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        Grd.Cols = 3
        'UPGRADE_WARNING: Couldn't resolve default property of object Grd.Rows. Click for more: 'ms-help://MS.VSCC.7.1.1033/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        Grd.Rows = 15

        'UPGRADE_WARNING: Couldn't resolve default property of object Grd.RowHeight. Click for more: 'ms-help://MS.VSCC.7.1.1033/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        'UPGRADE_WARNING: Couldn't resolve default property of object Grd.GridLineWidth. Click for more: 'ms-help://MS.VSCC.7.1.1033/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        'UPGRADE_WARNING: TwipsPerPixelY has a new behavior. Click for more: 'ms-help://MS.VSCC.7.1.1033/dv_commoner/local/redirect.htm?keyword="2EED02CB-5C0E-4DC1-AE94-4FAA3A30F51A"'
        'UPGRADE_WARNING: Couldn't resolve default property of object Grd.Font. Click for more: 'ms-help://MS.VSCC.7.1.1033/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        Grd.Height = VB6.TwipsToPixelsY(15 * (Grd.RowHeight(0) + (Grd.GridLineWidth * VB6.TwipsPerPixelY) * Grd.Font.SizeInPoints / 10))
        'UPGRADE_WARNING: TwipsPerPixelY has a new behavior. Click for more: 'ms-help://MS.VSCC.7.1.1033/dv_commoner/local/redirect.htm?keyword="2EED02CB-5C0E-4DC1-AE94-4FAA3A30F51A"'
        Grd.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Tools.Height) + 20)
        Grd.Left = 0

        'UPGRADE_WARNING: Couldn't resolve default property of object Grd.Row. Click for more: 'ms-help://MS.VSCC.7.1.1033/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        Grd.Row = 0
        ' Width must start at 0 because the loop below adds each column width plus one grid line
        ' to it.
        Grd.Width = 0

        'UPGRADE_WARNING: Couldn't resolve default property of object Grd.Cols. Click for more: 'ms-help://MS.VSCC.7.1.1033/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        For I = 0 To Grd.Cols - 1

            'UPGRADE_WARNING: Couldn't resolve default property of object Grd.Col. Click for more: 'ms-help://MS.VSCC.7.1.1033/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
            Grd.Col = I

            Select Case I

                Case 0

                    Grd.Text = "Επωνυμία"
                    'UPGRADE_WARNING: Couldn't resolve default property of object Grd.ColWidth(). Click for more: 'ms-help://MS.VSCC.7.1.1033/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                    Grd.ColWidth(I) = 4440

                Case 1


                    Grd.Text = "Κωδικός"
                    'UPGRADE_WARNING: Couldn't resolve default property of object Grd.ColWidth(). Click for more: 'ms-help://MS.VSCC.7.1.1033/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                    Grd.ColWidth(I) = 1036

                Case 2

                    Grd.Text = "Διεύθυνση"
                    'UPGRADE_WARNING: Couldn't resolve default property of object Grd.ColWidth. Click for more: 'ms-help://MS.VSCC.7.1.1033/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                    Grd.ColWidth(I) = AdoRslt.Fields(2).DefinedSize * 148


            End Select

            Grd.ColAlignment(I) = 0
            Grd.FixedAlignment(I) = 0
            'UPGRADE_WARNING: Couldn't resolve default property of object Grd.ColWidth(). Click for more: 'ms-help://MS.VSCC.7.1.1033/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
            'UPGRADE_WARNING: Couldn't resolve default property of object Grd.GridLineWidth. Click for more: 'ms-help://MS.VSCC.7.1.1033/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
            'UPGRADE_WARNING: TwipsPerPixelY has a new behavior. Click for more: 'ms-help://MS.VSCC.7.1.1033/dv_commoner/local/redirect.htm?keyword="2EED02CB-5C0E-4DC1-AE94-4FAA3A30F51A"'
            Grd.Width = VB6.TwipsToPixelsX(VB6.PixelsToTwipsX(Grd.Width) + Grd.ColWidth(I) + (Grd.GridLineWidth * VB6.TwipsPerPixelY))

        Next I

        ' The form is widened only when the grid does not fit. It is never narrowed.
        If Grd.Width > Me.ClientRectangle.Width Then
            Me.Width = Grd.Width + 20
        End If

        'UPGRADE_WARNING: Couldn't resolve default property of object AdoRslt.BOF. Click for more: 'ms-help://MS.VSCC.7.1.1033/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        'UPGRADE_WARNING: Couldn't resolve default property of object AdoRslt.EOF. Click for more: 'ms-help://MS.VSCC.7.1.1033/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        If Not (AdoRslt.BOF And AdoRslt.EOF) Then GetNext()

        Grd.Focus()

    End Sub

    Private Sub NextPage()
        If RecNos(13) = 0 Then Exit Sub
        AdoRslt.Bookmark = RecNos(13)
        AdoRslt.MoveNext()

        'UPGRADE_WARNING: Couldn't resolve default property of object AdoRslt.EOF. Click for more: 'ms-help://MS.VSCC.7.1.1033/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        If Not (AdoRslt.EOF) Then GetNext()

    End Sub

    ''' <summary>
    ''' Fills grid rows 1 to 14 from the current cursor, which afterwards points just past the last
    ''' row shown, or at EOF.
    ''' </summary>
    Private Sub GetNext()

        Cnt = 0

        Do Until Cnt = 14

            Cnt = Cnt + 1

            'UPGRADE_WARNING: Couldn't resolve default property of object Grd.Row. Click for more: 'ms-help://MS.VSCC.7.1.1033/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
            Grd.Row = Cnt
            'UPGRADE_WARNING: Couldn't resolve default property of object Grd.Col. Click for more: 'ms-help://MS.VSCC.7.1.1033/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
            Grd.Col = 0
            'UPGRADE_WARNING: Couldn't resolve default property of object Grd.RowSel. Click for more: 'ms-help://MS.VSCC.7.1.1033/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
            Grd.RowSel = Cnt
            'UPGRADE_WARNING: Couldn't resolve default property of object Grd.Cols. Click for more: 'ms-help://MS.VSCC.7.1.1033/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
            'UPGRADE_WARNING: Couldn't resolve default property of object Grd.ColSel. Click for more: 'ms-help://MS.VSCC.7.1.1033/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
            Grd.ColSel = Grd.Cols - 1
            LinStr = ""

            'UPGRADE_WARNING: Couldn't resolve default property of object AdoRslt.EOF. Click for more: 'ms-help://MS.VSCC.7.1.1033/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
            If Not AdoRslt.EOF Then

                'UPGRADE_WARNING: Couldn't resolve default property of object RecNos(). Click for more: 'ms-help://MS.VSCC.7.1.1033/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                'UPGRADE_WARNING: Couldn't resolve default property of object AdoRslt.Bookmark. Click for more: 'ms-help://MS.VSCC.7.1.1033/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                RecNos(Cnt - 1) = AdoRslt.Bookmark

                'UPGRADE_WARNING: Couldn't resolve default property of object AdoRslt.Fields.Count. Click for more: 'ms-help://MS.VSCC.7.1.1033/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                If AdoRslt.Fields(AdoRslt.Fields.Count - 1).Value <> "" Then

                    'UPGRADE_WARNING: Couldn't resolve default property of object AdoRslt.Fields.Count. Click for more: 'ms-help://MS.VSCC.7.1.1033/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                    LinStr = LinStr + AdoRslt.Fields(AdoRslt.Fields.Count - 1).Value

                End If

                LinStr = LinStr & vbTab

                If AdoRslt.Fields(1).Value <> "" Then

                    LinStr = LinStr + AdoRslt.Fields(1).Value

                End If

                LinStr = LinStr & vbTab

                If AdoRslt.Fields(2).Value <> "" Then

                    LinStr = LinStr + AdoRslt.Fields(2).Value

                End If

                LinStr = LinStr & vbTab

                ' Clip spreads tab-separated text across the selected range, row Cnt from column 0
                ' to Cols - 1. The trailing tab is dropped first.
                Grd.Clip = VB.Left(LinStr, Len(LinStr) - 1)

                AdoRslt.MoveNext()

            Else

                'UPGRADE_WARNING: Couldn't resolve default property of object RecNos(). Click for more: 'ms-help://MS.VSCC.7.1.1033/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                RecNos(Cnt - 1) = 0
                'UPGRADE_WARNING: Couldn't resolve default property of object Grd.Cols. Click for more: 'ms-help://MS.VSCC.7.1.1033/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                For I = 0 To Grd.Cols - 2

                    LinStr = LinStr + vbTab

                Next I

                Grd.Clip = LinStr

            End If

        Loop

        'UPGRADE_WARNING: Couldn't resolve default property of object Grd.Row. Click for more: 'ms-help://MS.VSCC.7.1.1033/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        Grd.Row = 1
        'UPGRADE_WARNING: Couldn't resolve default property of object Grd.Col. Click for more: 'ms-help://MS.VSCC.7.1.1033/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        Grd.Col = 0
        'UPGRADE_WARNING: Couldn't resolve default property of object Grd.RowSel. Click for more: 'ms-help://MS.VSCC.7.1.1033/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        Grd.RowSel = 1
        'UPGRADE_WARNING: Couldn't resolve default property of object Grd.ColSel. Click for more: 'ms-help://MS.VSCC.7.1.1033/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        Grd.ColSel = 2

        Grd.Refresh()

    End Sub

    Private Sub GetPrev()

        'UPGRADE_WARNING: Couldn't resolve default property of object RecNos(). Click for more: 'ms-help://MS.VSCC.7.1.1033/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        If RecNos(0) = 0 Then Exit Sub

        'UPGRADE_WARNING: Couldn't resolve default property of object RecNos(). Click for more: 'ms-help://MS.VSCC.7.1.1033/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        AdoRslt.Bookmark = RecNos(0)

        Cnt = 0

        ' Steps back up to 14 records from row 1's record. For example, a page starting at record
        ' 20 becomes records 6 to 19. A page starting at record 5 hits BOF on the fifth step, and
        ' MoveFirst then shows records 1 to 14.
        Do Until AdoRslt.BOF Or Cnt = 14
            Cnt = Cnt + 1
            AdoRslt.MovePrevious()
        Loop

        If AdoRslt.BOF Then AdoRslt.MoveFirst()

        GetNext()

    End Sub

    Private Sub NextRec()
        If RecNos(13) = 0 Then Exit Sub
        AdoRslt.Bookmark = RecNos(13)
        AdoRslt.MoveNext()

        'UPGRADE_WARNING: Couldn't resolve default property of object AdoRslt.EOF. Click for more: 'ms-help://MS.VSCC.7.1.1033/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        If Not (AdoRslt.EOF) Then

            'UPGRADE_WARNING: Couldn't resolve default property of object RecNos(). Click for more: 'ms-help://MS.VSCC.7.1.1033/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
            AdoRslt.Bookmark = RecNos(0)
            ' Starts the page one record after the record now in row 1, so the page scrolls by a
            ' single row.
            AdoRslt.MoveNext()
            'UPGRADE_WARNING: Couldn't resolve default property of object AdoRslt.EOF. Click for more: 'ms-help://MS.VSCC.7.1.1033/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
            If Not AdoRslt.EOF Then GetNext()

        End If

    End Sub

    Private Sub PrevRec()

        'UPGRADE_WARNING: Couldn't resolve default property of object AdoRslt.BOF. Click for more: 'ms-help://MS.VSCC.7.1.1033/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        'UPGRADE_WARNING: Couldn't resolve default property of object RecNos(). Click for more: 'ms-help://MS.VSCC.7.1.1033/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        If Not (AdoRslt.BOF) And RecNos(0) <> 0 Then

            'UPGRADE_WARNING: Couldn't resolve default property of object RecNos(). Click for more: 'ms-help://MS.VSCC.7.1.1033/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
            AdoRslt.Bookmark = RecNos(0)
            ' If the first record is already in row 1, MovePrevious reaches BOF and MoveFirst puts
            ' the cursor back, so the same page is redrawn.
            AdoRslt.MovePrevious()
            'UPGRADE_WARNING: Couldn't resolve default property of object AdoRslt.BOF. Click for more: 'ms-help://MS.VSCC.7.1.1033/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
            If AdoRslt.BOF Then AdoRslt.MoveFirst()

            GetNext()

        End If

    End Sub

    Private Sub PrevPage()

        'UPGRADE_WARNING: Couldn't resolve default property of object AdoRslt.BOF. Click for more: 'ms-help://MS.VSCC.7.1.1033/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        If Not AdoRslt.BOF Then GetPrev()

    End Sub

    Private Sub Antigrafh()

        'UPGRADE_WARNING: Couldn't resolve default property of object Grd.Row. Click for more: 'ms-help://MS.VSCC.7.1.1033/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        If Grd.Row = 0 Then Exit Sub

        'UPGRADE_WARNING: Couldn't resolve default property of object RecNos(). Click for more: 'ms-help://MS.VSCC.7.1.1033/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        If RecNos(Grd.Row - 1) <> 0 Then

            'UPGRADE_WARNING: Couldn't resolve default property of object RecNos(). Click for more: 'ms-help://MS.VSCC.7.1.1033/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
            AdoRslt.Bookmark = RecNos(Grd.Row - 1)

            ' Mode 4 opens the detail form with the selected record's key. Activated then reloads
            ' from the first record, as it does after an insert.
            Lbprog.Ergasia(5) = 4

            Lbprog.Gcode(5) = AdoRslt.Fields(0).Value & New String(" ", 10 - Len(AdoRslt.Fields(0).Value)) & AdoRslt.Fields(1).Value

            YpoDt.MdiParent = Main
            YpoDt.Show()

        End If

    End Sub

    Private Sub Tools_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button1.Click, Button2.Click, Button3.Click, Button4.Click, Button5.Click, Button6.Click, Button7.Click, Button8.Click, Button9.Click, Button10.Click, Button11.Click

        Dim Button As System.Windows.Forms.ToolStripItem = eventSender

        ' Actions follow each button's position in the toolstrip, counted from 1, so reordering
        ' the buttons changes what they do.
        Select Case Button.Owner.Items.IndexOf(Button) + 1

            Case 1

                Epilogh()

            Case 2

                Eisagogh()

            Case 3

                Metabolh()

            Case 4

                Delete()

            Case 5

                PrtData()

            Case 6

                Antigrafh()

            Case 7

                PrevPage()

            Case 8

                'UPGRADE_WARNING: Couldn't resolve default property of object Grd.Row. Click for more: 'ms-help://MS.VSCC.7.1.1033/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                If Grd.Row > 1 Then

                    'UPGRADE_WARNING: Couldn't resolve default property of object Grd.Row. Click for more: 'ms-help://MS.VSCC.7.1.1033/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                    'UPGRADE_WARNING: Couldn't resolve default property of object Grd.Row. Click for more: 'ms-help://MS.VSCC.7.1.1033/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                    Grd.Row = Grd.Row - 1
                    'UPGRADE_WARNING: Couldn't resolve default property of object Grd.Row. Click for more: 'ms-help://MS.VSCC.7.1.1033/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                    'UPGRADE_WARNING: Couldn't resolve default property of object Grd.RowSel. Click for more: 'ms-help://MS.VSCC.7.1.1033/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                    Grd.RowSel = Grd.Row

                Else

                    'UPGRADE_WARNING: Couldn't resolve default property of object Grd.Row. Click for more: 'ms-help://MS.VSCC.7.1.1033/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                    Grd.Row = 1
                    'UPGRADE_WARNING: Couldn't resolve default property of object Grd.Row. Click for more: 'ms-help://MS.VSCC.7.1.1033/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                    'UPGRADE_WARNING: Couldn't resolve default property of object Grd.RowSel. Click for more: 'ms-help://MS.VSCC.7.1.1033/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                    Grd.RowSel = Grd.Row
                    PrevRec()

                End If

                'UPGRADE_WARNING: Couldn't resolve default property of object Grd.Col. Click for more: 'ms-help://MS.VSCC.7.1.1033/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                Grd.Col = 0
                'UPGRADE_WARNING: Couldn't resolve default property of object Grd.ColSel. Click for more: 'ms-help://MS.VSCC.7.1.1033/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                Grd.ColSel = 2

            Case 9

                'UPGRADE_WARNING: Couldn't resolve default property of object Grd.Row. Click for more: 'ms-help://MS.VSCC.7.1.1033/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                If Grd.Row < 14 Then

                    'UPGRADE_WARNING: Couldn't resolve default property of object Grd.Row. Click for more: 'ms-help://MS.VSCC.7.1.1033/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                    'UPGRADE_WARNING: Couldn't resolve default property of object Grd.Row. Click for more: 'ms-help://MS.VSCC.7.1.1033/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                    Grd.Row = Grd.Row + 1
                    'UPGRADE_WARNING: Couldn't resolve default property of object Grd.Row. Click for more: 'ms-help://MS.VSCC.7.1.1033/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                    'UPGRADE_WARNING: Couldn't resolve default property of object Grd.RowSel. Click for more: 'ms-help://MS.VSCC.7.1.1033/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                    Grd.RowSel = Grd.Row

                Else

                    ' Row is set to 14 after this call because GetNext resets Row to 1.
                    NextRec()
                    'UPGRADE_WARNING: Couldn't resolve default property of object Grd.Row. Click for more: 'ms-help://MS.VSCC.7.1.1033/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                    Grd.Row = 14
                    'UPGRADE_WARNING: Couldn't resolve default property of object Grd.Row. Click for more: 'ms-help://MS.VSCC.7.1.1033/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                    'UPGRADE_WARNING: Couldn't resolve default property of object Grd.RowSel. Click for more: 'ms-help://MS.VSCC.7.1.1033/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                    Grd.RowSel = Grd.Row

                End If

                'UPGRADE_WARNING: Couldn't resolve default property of object Grd.Col. Click for more: 'ms-help://MS.VSCC.7.1.1033/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                Grd.Col = 0
                'UPGRADE_WARNING: Couldn't resolve default property of object Grd.ColSel. Click for more: 'ms-help://MS.VSCC.7.1.1033/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                Grd.ColSel = 2

            Case 10

                NextPage()

            Case 11

                Lbprog.Gcode(5) = ""
                Exodos()

        End Select

    End Sub

    Private Sub Grd_MouseUpEvent(ByVal eventSender As System.Object, ByVal eventArgs As AxMSFlexGridLib.DMSFlexGridEvents_MouseUpEvent) Handles Grd.MouseUpEvent

        ' Button 2 is the right mouse button.
        If eventArgs.button = 2 Then '2 Δεξί Κουμπί Ποντικιου

            Lbmodule.PopStr = "Εισαγωγή|Μεταβολή|Διαγραφή|Εκτύπωση|Αντιγραφή|Εξοδος|"
            LbPopUp.ShowDialog()
            Select Case Lbmodule.PopSelected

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

                ' Any PopSelected other than 1 to 5 clears the key and closes, including the Exit
                ' entry.
                Case Else

                    Lbprog.Gcode(5) = ""
                    Exodos()

            End Select

        End If

    End Sub

End Class
