' Lets the user pick a company, an employee code range and an optional mask, then prints one
' employee card per matching employee through Lbprint. Ccode_Leave and Ecode_Leave check typed
' codes against the Company and Ergaz tables and fill the name boxes. FixAll keeps the employee
' fields disabled and reset until a company is set. F3 or the Find buttons open a search form and
' leave F3 in KeyPr, so the next Activated copies the picked code from Gcode into the focused
' field. PrtData builds the report from one query in Rslt, filtered either by code range and mask
' or by the per-record flags in ScrStr, and clears ScrStr and KeyPr when done.
Option Strict Off
Option Explicit On

Imports ADODB
Imports VB = Microsoft.VisualBasic
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6.Support
Partial Public Class Cust5
	Inherits System.Windows.Forms.Form

	Dim Prt As New Lbprint
    ''' <summary>
    ''' Report query shared by PrtData and its error handler. The handler resumes only while this
    ''' recordset is open, and PrtData closes it after each run so the next Open succeeds.
    ''' </summary>
    Dim Rslt As New ADODB.Recordset
    ''' <summary>
    ''' KeyPr holds the last key KeyDown stored, which is 0 after navigation keys and printing, and
    ''' steers what Activated does when the form regains focus. FldCnt is filled by CountCtrls in
    ''' Load and passed to the Lbmodule navigation calls.
    ''' </summary>
    Dim KeyPr, FldCnt As Short

    ''' <summary>
    ''' Turns a value into text for a quoted SQL literal. Nothing and DBNull become an empty string,
    ''' and each single quote is doubled, so a'b becomes a''b and the literal is not closed early.
    ''' </summary>
    Private Function SqlText(ByVal Value As Object) As String
        If Value Is Nothing OrElse IsDBNull(Value) Then Return ""
        Return Replace(CStr(Value), "'", "''")
    End Function

	''' <summary>
	''' Builds a pipe-separated list of the current company's employees, each entry being the Eepon
	''' and Eonoma values, and shows it in Lbscroll. Nothing is shown when no company is set or the
	''' company has no employees.
	''' </summary>
	Private Sub Epilbut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Epilbut.Click
		
		Dim Titl As String
        Dim ScrW, ScrH As Short
        Dim Rsp As New ADODB.Recordset
		Dim LoadStr As String
		
		LoadStr = ""
		
		If Trim(Ccode.Text) <> "" Then
			
			Titl = "Επιλογή Εργαζομένων"
			' Static cursor, so RecordCount is meaningful for the emptiness test below.
			Rsp.Open("Select Eepon,Eonoma From Ergaz Where Ccode='" & SqlText(Ccode.Text) & "'" & " Order By Eepon,Ecode", MisCon, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockReadOnly)
			If Rsp.RecordCount > 0 Then
				Rsp.MoveFirst()
				Do While Not Rsp.EOF
					' Two rows give for example "A B|C D|". Every entry ends with a pipe, the last
					' one included.
					LoadStr = LoadStr & Trim(Rsp.Fields(0).Value) & " " & Trim(Rsp.Fields(1).Value) & "|"
					Rsp.MoveNext()
				Loop 
			End If
		End If
		
		' The close is guarded because Rsp is never opened when Ccode is blank.
		If Rsp.State <> ObjectStateEnum.adStateClosed Then Rsp.Close()
		
		If LoadStr <> "" Then
			Lbscroll.MdiParent = Main
			Lbscroll.Show()
			' Centres Lbscroll in the main client area: a client width of 800 and a list width of
			' 300 give ScrW = 250.
			ScrW = CShort((MainClWid - Lbscroll.Width) / 2)
			ScrH = CShort((MainClHei - Lbscroll.Height) / 2)
			' Titl is set only when Ccode is non-blank, which is also the only case in which
			' LoadStr can be non-empty.
			Lbscroll.InitScroll(ScrW, ScrH, Titl, LoadStr, True)
		End If
		'
		KeyPr = System.Windows.Forms.Keys.F4
		
	End Sub

	Private Sub Cust5_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
		' CompSel is left True once the form closes; Load sets it False while the form is open.
		CompSel = True
		
		Rslt = Nothing
		
	End Sub

	''' <summary>
	''' Validates the typed company code. A known code shows its Cepon; a blank or unknown code
	''' leaves both boxes empty. The blank path exits before FixAll, so a caller that needs the
	''' employee fields reset must run FixAll itself.
	''' </summary>
	Private Sub Ccode_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ccode.Leave
		
        Dim Rscp As New ADODB.Recordset

        If Trim(Ccode.Text) = "" Then
            Cepon.Text = ""
            Exit Sub
        Else
            Rscp.Open("Select Cepon From Company Where Ccode='" & SqlText(Trim(Ccode.Text)) & "'", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
            If Rscp.RecordCount > 0 Then
                Cepon.Text = Rscp.Fields(0).Value
            Else
                ' An unknown code is erased rather than kept, so after leaving the field Ccode
                ' holds either a code found in Company or nothing.
                Ccode.Text = ""
                Cepon.Text = ""
            End If
            Rscp.Close()
            ' Re-evaluates which employee fields are usable, now that Ccode may have changed.
            FixAll()
        End If
		
	End Sub


	''' <summary>
	''' Indexes 0 and 1 are the from and to employee codes, each checked against Ergaz within the
	''' current company. Index 2 is the mask, which is only padded.
	''' </summary>
	Private Sub Ecode_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ecode.Leave
		
		Dim Cidx As Short = Ecode.GetIndex(eventSender)
		
        Dim Rscp As New ADODB.Recordset

        Select Case Cidx
            Case 0, 1
                If Trim(Ecode(Cidx).Text) = "" Then
                    Eepon(Cidx).Text = ""
                    Exit Sub
                Else
                    ' Company and employee code are matched together, so the same employee code
                    ' under another company counts as unknown.
                    Rscp.Open("Select Eepon,Eonoma From Ergaz Where Ccode='" & SqlText(Trim(Ccode.Text)) & "'" & " And Ecode='" & SqlText(Trim(Ecode(Cidx).Text)) & "'", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
                    If Rscp.RecordCount > 0 Then
                        Eepon(Cidx).Text = Trim(Rscp.Fields(0).Value) & " " & Trim(Rscp.Fields(1).Value)
                    Else
                        Ecode(Cidx).Text = ""
                        Eepon(Cidx).Text = ""
                    End If
                    Rscp.Close()
                End If
            Case 2
                'Only For 2
                Ecode(2).Text = Trim(Ecode(2).Text)
                ' Pads the mask to 10 characters with asterisks, so PrtData can recognise the
                ' all-asterisk mask as no filter; "12" becomes "12********".
                Ecode(2).Text = Ecode(2).Text & New String("*", 10 - Len(Ecode(2).Text))
        End Select
        FixAll()
		
	End Sub

    Private Sub Ecode_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ecode.Enter

        Dim CIdx As Short = Ecode.GetIndex(eventSender)
        ' Selecting the whole mask on entry lets typing replace the padded asterisks instead of
        ' adding to them.
        If CIdx = 2 Then
            Ecode(2).SelectionStart = 0
            Ecode(2).SelectionLength = Ecode(2).MaxLength
        End If

    End Sub

	''' <summary>
	''' Shared exit path for Escape and the toolbar item at position 2.
	''' </summary>
	Private Sub Exodos()
		
		Me.Close()
		
	End Sub


	Private Sub Find_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Find.Click
		' Index 0 searches companies. Find(1) focuses Ecode(0) and Find(2) focuses Ecode(1).
		Dim Index As Short = Find.GetIndex(eventSender)
		Select Case Index
			Case 0 : Ccode.Focus()
			Case 1, 2 : Ecode(Index - 1).Focus()
		End Select
		' Simulating F3 after moving focus makes KeyDown open the search form for that field and
		' store F3 in KeyPr, so Activated later applies the pick.
		Call Cust5_KeyDown(Me, New System.Windows.Forms.KeyEventArgs(Windows.Forms.Keys.F3))
	End Sub

	''' <summary>
	''' Runs each time the form becomes active. After an F3 search it copies the chosen code from
	''' Gcode into the field that had focus, runs that field's Leave check and moves focus on. With
	''' KeyPr 0 it puts focus on Ccode; any other KeyPr value changes nothing.
	''' </summary>
	Private Sub Cust5_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
		
		' Skipped while minimized.
		If Me.WindowState = System.Windows.Forms.FormWindowState.Minimized Then Exit Sub
		
        Select Case KeyPr

            Case System.Windows.Forms.Keys.F3
                Dim CIdx As Short
                ' The active control's name prefix tells which search was opened. Ecode(2) also
                ' matches "Ecode", but the index test below leaves it alone.
                Select Case VB.Left(Me.ActiveControl.Name, 5)
                    Case "Ccode"
                        ' A blank Gcode(0) leaves Ccode as it was, yet focus still moves to the
                        ' next field.
                        If Trim(Gcode(0)) <> "" Then
                            Ccode.Text = Trim(Gcode(0))
                            Ccode_Leave(Ccode, New System.EventArgs())
                        End If
                        Ecode0.Focus()
                    Case "Ecode"
                        CIdx = Ecode.GetIndex(Me.ActiveControl)
                        ' Gcode(11) carries the company code in chars 1-10 and the employee code
                        ' in chars 11-20. The pick is applied only to the two code fields, and
                        ' only when its company matches Ccode.
                        If CIdx <= 1 AndAlso Trim(VB.Left(Gcode(11), 10)) = Trim(Ccode.Text) Then
                            ' For example, Gcode(11) holding "C1" padded to ten characters
                            ' followed by "E7" passes the company test when Ccode is C1, and sets
                            ' the field to "E7".
                            Ecode(CIdx).Text = Trim(VB.Mid(Gcode(11), 11, 10))
                            ' Calling the Leave handler directly fills the name box and runs
                            ' FixAll, as if the user had tabbed out.
                            Ecode_Leave(Ecode(CIdx), New System.EventArgs())
                            ' Focus moves from the from-code to the to-code, and from the to-code
                            ' to the mask.
                            If CIdx = 0 Then
                                Ecode(1).Focus()
                            Else
                                Ecode(2).Focus()
                            End If
                        End If
                End Select
            ' KeyPr is 0 after Load, after Return, Up, Down or F10, and after PrtData, so
            ' activation then sends focus back to Ccode.
            Case 0
                Ccode.Focus()
        End Select
        
	End Sub

    ''' <summary>
    ''' Hooked in Load to every control's Click. Clicking a field activates the form, which can
    ''' raise Activated and re-run the KeyPr handling. Controls named Find and Buttons are excluded.
    ''' </summary>
    Private Sub ForAll_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim CTl As Control
        CTl = sender
        If (VB.Left(sender.Name, 4) <> "Find") And Not (TypeOf sender Is Button) Then
            Activate()
        End If
    End Sub

    ''' <summary>
    ''' Clicks on the bare form surface activate it the same way.
    ''' </summary>
    Private Sub Frm_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Click
        Activate()
    End Sub


    ''' <summary>
    ''' Prepares the form: hooks clicks, positions the form, resets the shared flags, sets the mask
    ''' to match everything and applies any preselected company in Scomp.
    ''' </summary>
    Private Sub Cust5_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        Dim MyControl As Control
        Dim ControlList As New List(Of System.Windows.Forms.Control)

        'Get control list
        MyControl = Me.GetNextControl(Me, True)
        ' GetNextControl with forward True walks nested controls in tab order, so controls inside
        ' containers are collected too. The loop stops when it returns Nothing.
        ControlList.Add(MyControl)
        Do Until MyControl Is Nothing
            MyControl = Me.GetNextControl(MyControl, True)
            If Not MyControl Is Nothing Then
                ControlList.Add(MyControl)
            End If
        Loop

        For Each MyControl In ControlList
            AddHandler MyControl.Click, AddressOf ForAll_Click
        Next MyControl

		' The position is given in twips and converted to pixels.
		Me.Top = VB6.TwipsToPixelsY(150)
		Me.Left = VB6.TwipsToPixelsX(160)

        ' KeyPr 0 makes the first Activated focus Ccode. ScrStr is cleared so the first report
        ' uses the range and mask filter.
        KeyPr = 0
        CompSel = False
        ScrStr = ""

        FixColors(Me)
        CountCtrls(Me, FldCnt)
        ' A mask made only of asterisks means no mask filter in PrtData.
        Ecode(2).Text = New String("*", Ecode(2).MaxLength)

        If Scomp <> "" Then
            Ccode.Text = Scomp
            ' Going through Ccode_Leave validates Scomp and fills Cepon, so an unknown preselected
            ' code is erased.
            Ccode_Leave(Ccode, New System.EventArgs())
        End If

        ' Needed when Scomp is empty and Ccode_Leave was not called, so the employee fields start
        ' disabled.
        FixAll()

    End Sub

    ''' <summary>
    ''' Handles keys pressed without modifiers. Return and Down move forward and Up moves back
    ''' through Lbmodule; Escape closes, F3 opens a search and F10 prints. Whatever value KeyCode
    ''' ends with is stored in KeyPr for Activated.
    ''' </summary>
    Private Sub Cust5_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown

        Dim KeyCode As Short = eventArgs.KeyCode
        ' Modifier flags sit above the low 16 bits of KeyData, so dividing by &H10000 gives 0 only
        ' with no Shift, Ctrl or Alt. Ctrl+F3 (&H20072) gives 2, so it is only stored in KeyPr.
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        If Shift = 0 Then
            Select Case KeyCode
                Case System.Windows.Forms.Keys.Return
                    eventArgs.Handled = True
                    Lbmodule.KeyDown(Me, FldCnt, Me.ActiveControl.TabIndex, True)
                    ' Zeroing KeyCode marks the key as used, so KeyPr becomes 0.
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
                ' KeyCode stays F3 here; it is stored in KeyPr so the next Activated takes over
                ' the search result.
                Case System.Windows.Forms.Keys.F3
                    eventArgs.Handled = True
                    Select Case VB.Left(Me.ActiveControl.Name, 5)
                        Case "Ccode"
                            LbCompSrch.MdiParent = Main
                            LbCompSrch.Show()
                        Case "Ecode"
                            ' Only the from and to codes have an employee search; the mask has
                            ' none.
                            If Ecode.GetIndex(Me.ActiveControl) <= 1 Then
                                ErgSrch.MdiParent = Main
                                ErgSrch.Show()
                            End If
                    End Select
                Case System.Windows.Forms.Keys.F10 'F10 GIA EMFANISI
                    eventArgs.Handled = True
                    PrtData()
                    KeyCode = 0
            End Select
        End If
        KeyPr = KeyCode

    End Sub

    ''' <summary>
    ''' Toolbar handler. The clicked item's position in its owner decides the action, not which
    ''' button raised the event.
    ''' </summary>
    Private Sub Tools_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button2.Click, Button1.Click

        Dim Item As ToolStripItem = eventSender
        Dim Index As Integer = Item.Owner.Items.IndexOf(Item)

        Select Case Index
            Case 0, 1
                ' Positions 0 and 1 set PopSelected to 1 or 2 before printing.
                PopSelected = Item.Owner.Items.IndexOf(Item) + 1
                PrtData()
            Case 2
                Exodos()
        End Select

    End Sub

    ''' <summary>
    ''' Keeps the rule that employee codes, the mask and their Find buttons are usable only once a
    ''' company is set. With a blank company it also resets them to empty codes and an all-asterisk
    ''' mask, so no range from a former company is left behind.
    ''' </summary>
    Private Sub FixAll()

        Ecode(0).Enabled = Trim(Ccode.Text) <> ""
        Ecode(1).Enabled = Ecode(0).Enabled
        Ecode(2).Enabled = Ecode(0).Enabled
        Find(1).Enabled = Ecode(0).Enabled
        Find(2).Enabled = Ecode(0).Enabled

        If Trim(Ccode.Text) = "" Then
            Ecode(0).Text = ""
            Ecode(1).Text = ""
            Ecode(2).Text = New String("*", Ecode(2).MaxLength)
            Eepon(0).Text = ""
            Eepon(1).Text = ""
        End If

    End Sub

    ''' <summary>
    ''' Prints one card per selected employee of the current company. The query in Rslt supplies the
    ''' fields by position, and each card is written line by line into a new Lbprint window, which
    ''' is titled and paged after the loop. Nothing happens without a company, and an empty result
    ''' shows ErrMess(18).
    ''' </summary>
    Private Sub PrtData()

        Dim Titl, LoadStr As String
        Dim ChH, From, Til, Msk As String
        Dim RecNo As Long
        Dim Cdoy As String = ""
        Dim Cr, At As String
        Dim Zer As Long
        ' A local Lbprint instance, so each run opens its own report window.
        Dim Prt As New Lbprint
        Dim RsApo As New ADODB.Recordset ' Recordset Gia Apodoxes

        On Error GoTo ErrHandler

        If Trim(Ccode.Text) = "" Then Exit Sub

        From = Ecode(0).Text
        Til = Ecode(1).Text
        Msk = Ecode(2).Text
        ' FixOria gets the raw from, to and mask values with width 10 before they enter the query.
        FixOria(From, Til, Msk, 10)

        ' Columns are read by position below, so inserting or reordering a select item shifts
        ' every later Fields index. The inner joins drop employees without a Company or ErgRest
        ' row. Pros is the latest Dpros in ErgDates, and the scalar subqueries yield Null when no
        ' row matches.
        LoadStr = "Select Ergaz.Ccode,Ergaz.Ecode,Eepon,Eonoma,(Select Top 1 Dpros From ErgDates Where ErgDates.Ccode=Ergaz.Ccode And ErgDates.Ecode=Ergaz.Ecode Order By Dpros DESC) As Pros,Cepon,Eafm,EonomPat,EonomMht,Edoy,Egenos,Ethl1,Ethl2,Eemail,Eodos,Earithm,Epolh,Etk,Eflags,Etaft,EekdDat,EekdArxi,EhmGenDt,EtoposGen,(Select Ypar From Ypo Where Ypo.Ccode=Ergaz.Ccode And Ycode=Ergaz.Eypo),(Select Tpaket From Tam Where Tcode=Left(Etamcod,4)),Eamk,EariMhtr,(Select Tper From Tam Where Tcode=Mid(Etamcod,5,4)),EeisfTekm,EasfKlash,Eoikodom,EorioAsf,(Select KadPer From Kad Where KadCode=Ekad),(Select EidPer From KadEid Where EidCode=EkadEid),Eeidasf,Dkadeid,(Select Tpaket From Tam Where Tcode=Mid(Etamcod,5,4)),Efull,Etekna" & " From (Ergaz Inner Join Company On Ergaz.Ccode=Company.Ccode) Inner Join ErgRest On Ergaz.Ccode=ErgRest.Ccode And Ergaz.Ecode=ErgRest.Ecode" & " Where Ergaz.Ccode='" & SqlText(Ccode.Text) & "'"

        ' A non-empty ScrStr replaces the range and mask filter with the per-record flags tested
        ' in the loop.
        If ScrStr = "" Then
            LoadStr = LoadStr & " And Ergaz.Ecode>='" & SqlText(Trim(From)) & "' And Ergaz.Ecode<='" & SqlText(Trim(Til)) & "'"
            ' The ten-asterisk mask set by Load, FixAll and Ecode_Leave means no Like filter.
            If Msk <> New String("*", 10) Then
                LoadStr = LoadStr & " And Ergaz.Ecode Like '" & SqlText(Trim(Msk)) & "' "
            End If
        End If

        LoadStr = LoadStr & "Order By Eepon,Ergaz.Ecode"

        ' A static cursor makes RecordCount and MoveFirst usable.
        Rslt.Open(LoadStr, MisCon, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockReadOnly)

        If Rslt.RecordCount > 0 Then

            Prt.MdiParent = Main
            Prt.Show()
            Prt.InitTitles("LbCompDt  ErgDt", "Εταιρεία  Εργ/μενος ")
            Rslt.MoveFirst()
            RecNo = 0
            Do While Not Rslt.EOF
                RecNo = RecNo + 1
                ' RecNo counts every record, printed or not. A ScrStr of "101" prints the 1st and
                ' 3rd records and skips the 2nd; positions past the end of ScrStr give "" and are
                ' skipped.
                If Mid(ScrStr, RecNo, 1) = "1" Or ScrStr = "" Then
                    ' ChH is the 67-character key passed with every content line of this card:
                    ' company code padded to 47, company code again padded to 10, and employee
                    ' code padded to 10.
                    ChH = Rslt.Fields(0).Value & New String(" ", 47 - Len(Rslt.Fields(0).Value)) & Rslt.Fields(0).Value & New String(" ", 10 - Len(Rslt.Fields(0).Value)) & Rslt.Fields(1).Value & New String(" ", 10 - Len(Rslt.Fields(1).Value))
                    ' Each line is 104 columns plus a 5-character code for Lbprint. Rows are a
                    ' 22-column label, a value padded to 31, a 20-column label and a value padded
                    ' to 31 (22+31+20+31 = 104). Headings are centred within the same width,
                    ' 45+16+43.
                    Titl = New String(" ", 45) & "Σταθερά Στοιχεία" & New String(" ", 43)
                    Prt.PutLine(Titl & "1^   ", "")
                    Prt.PutLine(New String(" ", 104) & "1    ", "")
                    Titl = "Επώνυμο               " & Rslt.Fields(2).Value & New String(" ", 31 - Len(Rslt.Fields(2).Value)) & "Ονομα               " & Rslt.Fields(3).Value & New String(" ", 31 - Len(Rslt.Fields(3).Value))
                    Prt.PutLine(Titl & "2    ", ChH)
                    ' Pros is read as YYYYMMDD and printed as DD/MM/YYYY: ten characters plus 21
                    ' spaces fill the 31-column slot.
                    Titl = "Ημερ.Προσλ.           " & Mid(Rslt.Fields(4).Value, 7, 2) & "/" & Mid(Rslt.Fields(4).Value, 5, 2) & "/" & Mid(Rslt.Fields(4).Value, 1, 4) & New String(" ", 21) & "Εταιρεία            " & VB.Left(Rslt.Fields(5).Value, 30) & New String(" ", 31 - Len(VB.Left(Rslt.Fields(5).Value, 30)))
                    Prt.PutLine(Titl & "2    ", ChH)
                    Titl = "Κωδ,Εγκατ.            " & Rslt.Fields(24).Value & New String(" ", 31 - Len(Rslt.Fields(24).Value)) & "Ομ.Ταμείου          " & Rslt.Fields(25).Value & New String(" ", 31 - Len(Rslt.Fields(25).Value))
                    Prt.PutLine(Titl & "2^   ", ChH)
                    Prt.PutLine(New String(" ", 104) & "1    ", "")
                    Prt.PutLine("Προσωπικά" & New String(" ", 95) & "2^   ", ChH)
                    Titl = "Κωδικός               " & Rslt.Fields(1).Value & New String(" ", 31 - Len(Rslt.Fields(1).Value)) & "Α.Φ.Μ.              " & Rslt.Fields(6).Value & New String(" ", 31 - Len(Rslt.Fields(6).Value))
                    Prt.PutLine(Titl & "2    ", ChH)
                    Titl = "Ον.Πατρός             " & Rslt.Fields(7).Value & New String(" ", 31 - Len(Rslt.Fields(7).Value)) & "Ον.Μητρός           " & Rslt.Fields(8).Value & New String(" ", 31 - Len(Rslt.Fields(8).Value))
                    Prt.PutLine(Titl & "2    ", ChH)
                    Titl = "Ον.Συζύγου            " & New String(" ", 31) & "Δ.Ο.Υ.              " & Rslt.Fields(9).Value & New String(" ", 31 - Len(Rslt.Fields(9).Value))
                    Prt.PutLine(Titl & "2    ", ChH)
                    ' Egenos 0 chooses the first wording; any other value chooses the second.
                    Titl = "Φύλλο                 " & IIf(Rslt.Fields(10).Value = 0, "Ανδρας ", "Γυναίκα") & New String(" ", 24) & "                    " & New String(" ", 31)
                    Prt.PutLine(Titl & "2    ", ChH)
                    Titl = "Δίπλωμα Οδήγησης      " & New String(" ", 31) & "Αριθ.Διπλ.Οδήγησης  " & New String(" ", 31)
                    Prt.PutLine(Titl & "2    ", ChH)
                    Titl = "Σύσταση               " & New String(" ", 31) & "                    " & New String(" ", 31)
                    Prt.PutLine(Titl & "2^   ", ChH)
                    Prt.PutLine(New String(" ", 104) & "1    ", "")
                    Prt.PutLine("Επικοινωνία" & New String(" ", 93) & "2^   ", ChH)
                    Titl = "Τηλέφωνο              " & Rslt.Fields(11).Value & New String(" ", 31 - Len(Rslt.Fields(11).Value)) & "Κινητό              " & Rslt.Fields(12).Value & New String(" ", 31 - Len(Rslt.Fields(12).Value))
                    Prt.PutLine(Titl & "2    ", ChH)
                    Titl = "Εταιρικό Email        " & New String(" ", 31) & "Εσωτ.Τηλέφωνο       " & New String(" ", 31)
                    Prt.PutLine(Titl & "2    ", ChH)
                    Titl = "Προσωπικό Email       " & VB.Left(Rslt.Fields(13).Value, 30) & New String(" ", 31 - Len(VB.Left(Rslt.Fields(13).Value, 30))) & "                    " & New String(" ", 31)
                    Prt.PutLine(Titl & "2^   ", ChH)
                    Prt.PutLine(New String(" ", 104) & "1    ", "")
                    Prt.PutLine("Στοιχεία Διεύθυνσης" & New String(" ", 85) & "2^   ", ChH)
                    Titl = "Διεύθυνση             " & Rslt.Fields(14).Value & New String(" ", 31 - Len(Rslt.Fields(14).Value)) & "Αριθμός             " & Rslt.Fields(15).Value & New String(" ", 31 - Len(Rslt.Fields(15).Value))
                    Prt.PutLine(Titl & "2    ", ChH)
                    Titl = "Πόλη                  " & Rslt.Fields(16).Value & New String(" ", 31 - Len(Rslt.Fields(16).Value)) & "Δήμος               " & New String(" ", 31)
                    Prt.PutLine(Titl & "2    ", ChH)
                    Titl = "Τ.Κ.                  " & Rslt.Fields(17).Value & New String(" ", 31 - Len(Rslt.Fields(17).Value)) & "Νομός               " & New String(" ", 31)
                    Prt.PutLine(Titl & "2^   ", ChH)
                    Prt.PutLine(New String(" ", 104) & "1    ", "")
                    Prt.PutLine("Στοιχεία Ταυτότητας" & New String(" ", 85) & "2^   ", ChH)
                    Cdoy = ""
                    ' The first character of Eflags selects the identity document type by its
                    ' character code minus one, so code 4 gives case 3. Codes outside 2 to 13
                    ' leave Cdoy blank.
                    Select Case Asc(Mid(Rslt.Fields(18).Value, 1, 1)) - 1
                        Case 1
                            Cdoy = "Αδεια Διαμονής με δικ.εργασίας"
                        Case 2
                            Cdoy = "Δελτίο Αστυνομικής Ταυτότητας"
                        Case 3
                            Cdoy = "Διαβατήριο"
                        Case 4
                            Cdoy = "Ειδικό Δελτίο Ταυ/τας Ομ/nούς"
                        Case 5
                            Cdoy = "Ταυτότητα Χωρών Ε.E."
                        Case 6
                            Cdoy = "Βεβαίωση Εγγραφής Πολιτών ΕΕ"
                        Case 7
                            Cdoy = "Δελτίο Διαμ.Πολιτ.Τρίτων Χωρών"
                        Case 8
                            Cdoy = "Δελτίο Μονιμης Διαμ.Πολιτών ΕΕ"
                        Case 9
                            Cdoy = "Ειδ. Βεβαίωση Μονιμής Διαμονης"
                        Case 10
                            Cdoy = "Αδεια Διαμονής"
                        Case 11
                            Cdoy = "Βεβ.Κα/σης Αίτ.Αδειας Διαμονής"
                        Case 12
                            Cdoy = "Δελτίο Αιτούντος Ασυλο"
                    End Select
                    Titl = "Τύπος Ταυτότητας      " & Cdoy & New String(" ", 31 - Len(Cdoy)) & "Αριθμός             " & Rslt.Fields(19).Value & New String(" ", 31 - Len(Rslt.Fields(19).Value))
                    Prt.PutLine(Titl & "2    ", ChH)
                    ' The issue date is stored as DDMMYYYY; a blank value prints as 31 spaces
                    ' instead of empty slashes.
                    Titl = "Ημερ.Εκδοσης          " & IIf(Trim(Rslt.Fields(20).Value) <> "", Mid(Rslt.Fields(20).Value, 1, 2) & "/" & Mid(Rslt.Fields(20).Value, 3, 2) & "/" & Mid(Rslt.Fields(20).Value, 5, 4) & New String(" ", 21), New String(" ", 31)) & "Εκδ.Αρχή            " & Rslt.Fields(21).Value & New String(" ", 31 - Len(Rslt.Fields(21).Value))
                    Prt.PutLine(Titl & "2    ", ChH)
                    Titl = "Ημερ.Γέννησης         " & Mid(Rslt.Fields(22).Value, 1, 2) & "/" & Mid(Rslt.Fields(22).Value, 3, 2) & "/" & Mid(Rslt.Fields(22).Value, 5, 4) & New String(" ", 21) & "                    " & New String(" ", 31)
                    Prt.PutLine(Titl & "2    ", ChH)
                    Titl = "Τόπος Γέννησης        " & Rslt.Fields(23).Value & New String(" ", 31 - Len(Rslt.Fields(23).Value)) & "                    " & New String(" ", 31)
                    Prt.PutLine(Titl & "2^   ", ChH)
                    Prt.PutLine(New String(" ", 104) & "1    ", "")
                    Prt.PutLine("Στοιχεία επικοινωνίας έκτακτης ανάγκης" & New String(" ", 66) & "2^   ", ChH)
                    Titl = "Ονομαυνση             " & New String(" ", 31) & "                    " & New String(" ", 31)
                    Prt.PutLine(Titl & "2    ", ChH)
                    Titl = "Επώνυμο               " & New String(" ", 31) & "Τηλέφωνο            " & New String(" ", 31)
                    Prt.PutLine(Titl & "2    ", ChH)
                    Titl = "Οικ.Σχέση             " & New String(" ", 31) & "Κιν.Τηλεφωνο        " & New String(" ", 31)
                    Prt.PutLine(Titl & "2    ", ChH)
                    Titl = "Email                 " & New String(" ", 31) & "                    " & New String(" ", 31)
                    Prt.PutLine(Titl & "2^   ", ChH)
                    Prt.PutLine(New String(" ", 104) & "1    ", "")
                    Prt.PutLine("Παρατηρήσεις" & New String(" ", 92) & "2^   ", ChH)
                    Titl = "                      " & New String(" ", 31) & "                    " & New String(" ", 31)
                    Prt.PutLine(Titl & "2#   ", ChH)
                    Titl = New String(" ", 44) & "Ασφαλιστικά Στοιχεία" & New String(" ", 40)
                    Prt.PutLine(Titl & "1^   ", "")
                    Prt.PutLine(New String(" ", 104) & "1    ", "")
                    Titl = "Επώνυμο               " & Rslt.Fields(2).Value & New String(" ", 31 - Len(Rslt.Fields(2).Value)) & "Ονομα               " & Rslt.Fields(3).Value & New String(" ", 31 - Len(Rslt.Fields(3).Value))
                    Prt.PutLine(Titl & "2    ", ChH)
                    Titl = "Ημερ.Προσλ.           " & Mid(Rslt.Fields(4).Value, 7, 2) & "/" & Mid(Rslt.Fields(4).Value, 5, 2) & "/" & Mid(Rslt.Fields(4).Value, 1, 4) & New String(" ", 21) & "Εταιρεία            " & VB.Left(Rslt.Fields(5).Value, 30) & New String(" ", 31 - Len(VB.Left(Rslt.Fields(5).Value, 30)))
                    Prt.PutLine(Titl & "2    ", ChH)
                    Titl = "Κωδ,Εγκατ.            " & Rslt.Fields(24).Value & New String(" ", 31 - Len(Rslt.Fields(24).Value)) & "Ομ.Ταμείου          " & Rslt.Fields(25).Value & New String(" ", 31 - Len(Rslt.Fields(25).Value))
                    Prt.PutLine(Titl & "2^   ", ChH)
                    Prt.PutLine(New String(" ", 104) & "1    ", "")
                    Prt.PutLine("Μητρώο Ταμείων" & New String(" ", 90) & "2^   ", ChH)
                    ' EariMhtr holds two codes: characters 1-10 go here and characters 11-20 go on
                    ' the next row.
                    Titl = "Α.Μ.Κ.Α.              " & Rslt.Fields(26).Value & New String(" ", 31 - Len(Rslt.Fields(26).Value)) & "Α.Μ. ΙΚΑ            " & VB.Left(Rslt.Fields(27).Value, 10) & New String(" ", 31 - Len(VB.Left(Rslt.Fields(27).Value, 10)))
                    Prt.PutLine(Titl & "2    ", ChH)
                    Titl = "Α.Μ. Λοιπού Ταμείου   " & New String(" ", 31) & "                    " & New String(" ", 31)
                    Prt.PutLine(Titl & "2    ", ChH)
                    Cr = ""
                    ' Fields 28, 33, 34 and 37 come from lookups that can return Null, so each is
                    ' copied only when present and otherwise prints as blanks.
                    If Not IsDBNull(Rslt.Fields(28).Value) Then
                        Cr = Rslt.Fields(28).Value
                    End If
                    Titl = "Α.Μ. Επικ/κών Ταμείων " & Mid(Rslt.Fields(27).Value, 11, 10) & New String(" ", 31 - Len(Mid(Rslt.Fields(27).Value, 11, 10))) & "Περιγραφή           " & Cr & New String(" ", 31 - Len(Cr))
                    Prt.PutLine(Titl & "2^   ", ChH)
                    Prt.PutLine(New String(" ", 104) & "1    ", "")
                    Prt.PutLine("Τεκμαρτά" & New String(" ", 96) & "2^   ", ChH)
                    Titl = "Τεκμαρτά              " & IIf(Rslt.Fields(29).Value = 0, "Οχι", "Ναι") & New String(" ", 28) & "Κλάσεις             " & CStr(Rslt.Fields(30).Value) & New String(" ", 31 - Len(CStr(Rslt.Fields(30).Value)))
                    Prt.PutLine(Titl & "2    ", ChH)
                    Titl = "Υπολ..Δώρων           " & IIf(Rslt.Fields(31).Value = 1, "Οχι", "Ναι") & New String(" ", 28) & "                    " & New String(" ", 31)
                    Prt.PutLine(Titl & "2    ", ChH)
                    Titl = "Αποδ.Αδείας           " & IIf(Rslt.Fields(31).Value = 1, "Οχι", "Ναι") & New String(" ", 28) & "                    " & New String(" ", 31)
                    Prt.PutLine(Titl & "2^   ", ChH)
                    Prt.PutLine(New String(" ", 104) & "1    ", "")
                    Cr = ""
                    If Not IsDBNull(Rslt.Fields(33).Value) Then
                        Cr = Rslt.Fields(33).Value
                    End If
                    Prt.PutLine("Βασικά" & New String(" ", 98) & "2^   ", ChH)
                    Titl = "Πρωτη Ασφαλ.          " & IIf(Rslt.Fields(32).Value = 0, "Μετά το 93", "Πριν το 93") & New String(" ", 21) & "Κ.Α.Δ.              " & VB.Left(Cr, 30) & New String(" ", 31 - Len(VB.Left(Cr, 30)))
                    Prt.PutLine(Titl & "2    ", ChH)
                    At = ""
                    If Not IsDBNull(Rslt.Fields(34).Value) Then
                        At = Rslt.Fields(34).Value
                    End If
                    Titl = "Κωδ.Ειδικότητας       " & VB.Left(At, 30) & New String(" ", 31 - Len(VB.Left(At, 30))) & "Ειδ.Περ.Ασφαλ.      " & Rslt.Fields(35).Value & New String(" ", 31 - Len(Rslt.Fields(35).Value))
                    Prt.PutLine(Titl & "2    ", ChH)
                    Titl = "Πακέτο Κάλυψης        " & Rslt.Fields(25).Value & New String(" ", 31 - Len(Rslt.Fields(25).Value)) & "Κωδ.Ειδ.2ου ΚΠΚ     " & VB.Left(Rslt.Fields(36).Value, 6) & New String(" ", 31 - Len(VB.Left(Rslt.Fields(36).Value, 6)))
                    Prt.PutLine(Titl & "2    ", ChH)
                    At = ""
                    If Not IsDBNull(Rslt.Fields(37).Value) Then
                        At = Rslt.Fields(37).Value
                    End If
                    Titl = "Ειδ.Περ.Ασφ.2ου ΚΠΚ   " & New String(" ", 31) & "2ο Πακ.Κάλυψης      " & At & New String(" ", 31 - Len(At))
                    Prt.PutLine(Titl & "2    ", ChH)
                    Titl = "Ολες Εργάσιμες        " & IIf(Rslt.Fields(38).Value = 0, "Οχι", "Ναι") & New String(" ", 28) & "Προσθετα Μέλη       " & CStr(Rslt.Fields(39).Value) & New String(" ", 31 - Len(CStr(Rslt.Fields(39).Value)))
                    Prt.PutLine(Titl & "2^   ", ChH)
                    Prt.PutLine(New String(" ", 104) & "1    ", "")
                    Prt.PutLine("Επιδοτήσεις" & New String(" ", 93) & "2^   ", ChH)
                    Titl = "Επιδότηση IKA         " & New String(" ", 31) & "Ποσοστό Εργοδότη    " & New String(" ", 31)
                    Prt.PutLine(Titl & "2    ", ChH)
                    At = "0,00"
                    ' The full Ergaz row is reopened for GetApodoxes, which receives it together
                    ' with the year and month of Sdate and Fields(58) by position. RsApo is closed
                    ' again on each pass so it can be reopened for the next employee.
                    RsApo.Open("Select * From Ergaz Where Ccode='" & SqlText(Rslt.Fields(0).Value) & "' And Ecode='" & SqlText(Rslt.Fields(1).Value) & "'", MisCon, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockReadOnly)
                    If RsApo.RecordCount > 0 Then
                        Call GetApodoxes(RsApo, CShort(Year(Sdate)), 0, CByte(Month(Sdate)), 0, RsApo.Fields(58).Value, "", "", 0, 0, 0, "", "", Zer)
                        ' Zer is read in hundredths: 123456 gives 1,234.56, with separators
                        ' following the current culture. Without a matching row, At keeps 0,00.
                        At = Format(Zer / 100, "###,##0.00")
                    End If
                    RsApo.Close()
                    Titl = "Ποσοστό Εργαζόμενου   " & New String(" ", 31) & "Μισθός/Ημερομίσθιο  " & At & New String(" ", 31 - Len(At))
                    Prt.PutLine(Titl & "2#   ", ChH)
                End If
                ' Advances for every record, printed or not, which keeps RecNo aligned with ScrStr
                ' positions.
                Rslt.MoveNext()
            Loop
            Prt.FixTitles("Καρτέλα Εργαζόμενου", 0)
            Prt.FixTitles("                                                                                                       |", 1, True, 1)
            Prt.FixTitles("                     |                              |                   |                              |", 2, True, 1, 0, 1, 0)
            ' The width 104 matches the line width built above.
            Prt.Initprint(104, 3)
            Prt.PictPages()
        Else
            ErrMess(18)
        End If

        Rslt.Close()
        ' The ScrStr selection applies to one report only, and KeyPr 0 makes the next activation
        ' focus Ccode.
        ScrStr = ""
        KeyPr = 0

        On Error GoTo 0
        Exit Sub

ErrHandler:
        ' Any error other than 364 is shown. While the report query is open, Resume Next then
        ' continues with the following statement, so a failing field does not stop the card or
        ' the loop; otherwise the report is abandoned.
        If Err.Number <> 364 Then
            MsgBox(Err.Number & " " & Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ !!!")
        End If
        ' A failed Open leaves Rslt closed, so the run ends here without resetting ScrStr or
        ' KeyPr.
        If Rslt.State = ObjectStateEnum.adStateClosed Then Exit Sub
        Resume Next

    End Sub

End Class
