' Gathers a company range (from, to and a pattern), and an employee range inside one company, then
' builds one document per matching Ergaz/Company row. Each document is printed, written to its own
' RTF file, or shown through KeimScr. The Leave handlers look up the name for each code and then
' call FixAll, which enables the employee fields only while both company ends are equal. Keypr
' passes the last key from KeimPrt_KeyDown to KeimPrt_Activated, so a search window opened with F3
' can fill the focused field when the form regains focus. The one RstRslt recordset is shared by
' every query, and each use closes it before the next Open.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Public Class KeimPrt
	Inherits System.Windows.Forms.Form
	
	Dim RstRslt As New ADODB.Recordset
	''' <summary>
	''' Keypr is 0 after Load, after PrtData, and after any key whose KeyCode the handler zeroes.
	''' FldCnt is filled by CountCtrls and passed to Lbmodule for Enter and arrow navigation.
	''' </summary>
	Dim Keypr, FldCnt As Short
	
	Dim Sql, Keimeno As String
    Dim PrtFont As Font

    ''' <summary>
    ''' Index 2 is the pattern box. Selecting all of its text on entry means typing replaces the
    ''' asterisk padding.
    ''' </summary>
    Private Sub Ccode_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ccode.Enter
		Dim Index As Short = Ccode.GetIndex(eventSender)
		
		If (Index = 2) Then
			Ccode(2).SelectionStart = 0
			Ccode(2).SelectionLength = Ccode(2).MaxLength
		End If
		
	End Sub
	
	Private Sub Epilbut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Epilbut.Click
        Dim I, J As Short
		Dim Buff As String
		
		Buff = ""
        ' Doubling each quote keeps a code that contains an apostrophe inside the SQL literal.
        ' Only rows with EypalOrom up to 2 are listed.
        Sql = "Select Eepon,Eonoma From Ergaz Where Ergaz.EypalOrom<=2 And Ccode='" & Replace(Trim(Ccode(0).Text), "'", "''") & "' Order By Ergaz.Ccode,Ergaz.Eepon"
        ' A static cursor makes RecordCount available before the loop starts.
        RstRslt.Open(Sql, MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
        If (RstRslt.RecordCount > 0) Then
            RstRslt.MoveFirst()
            Do
                ' Each row adds "Eepon Eonoma|" to the buffer, so two rows give "A X|B Y|".
                Buff = Buff & Trim(RstRslt.Fields(0).Value) & " " & Trim(RstRslt.Fields(1).Value) & "|"
                RstRslt.MoveNext()
            Loop Until RstRslt.EOF
        End If
        RstRslt.Close()
		
		If Buff <> "" Then
			Lbscroll.MdiParent = Main
			Lbscroll.Show()
            I = CShort((MainClWid - Lbscroll.Width) / 2)
            J = CShort((MainClHei - Lbscroll.Height) / 2)
            Lbscroll.InitScroll(I, J, "Επιλογή Εργαζομένων", Buff, True)
		End If
		
		' F4 matches neither branch of KeimPrt_Activated, so closing the picker neither reads
		' Gcode nor moves focus back to Ccode(0).
		Keypr = System.Windows.Forms.Keys.F4
		
	End Sub
	
	Private Sub Ecode_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ecode.Enter
		Dim Index As Short = Ecode.GetIndex(eventSender)
		
		If (Index = 2) Then
			Ecode(2).SelectionStart = 0
			Ecode(2).SelectionLength = Ecode(2).MaxLength
		End If
		
	End Sub
	
	''' <summary>
	''' Indices 0 and 1 are the from and to company codes, each looked up in Company to fill Cepon.
	''' An unknown code clears both the code and the name.
	''' </summary>
	Private Sub Ccode_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ccode.Leave
		Dim Index As Short = Ccode.GetIndex(eventSender)
		
		' FormClosing sets RstRslt to Nothing, and this check stops any later Leave from using it.
		If VB.IsNothing(RstRslt) Then
			Exit Sub
		End If
		
		Select Case Index
			Case 0, 1
				' An empty code clears the name; FixAll below still runs.
				If Trim(Ccode(Index).Text) = "" Then
					Cepon(Index).Text = ""
					Exit Select
				Else
                    RstRslt.Open("Select Cepon From Company Where Ccode='" & Replace(Trim(Ccode(Index).Text), "'", "''") & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
                    If (RstRslt.RecordCount > 0) Then
                        Cepon(Index).Text = RstRslt.Fields(0).Value
                    Else
                        Ccode(Index).Text = ""
                        Cepon(Index).Text = ""
                    End If
				End If
                RstRslt.Close()
			Case 2
				Ccode(2).Text = Trim(Ccode(2).Text)
				' Pads the pattern to 10 characters with asterisks, so "AB" becomes "AB********".
				Ccode(2).Text = Ccode(2).Text & New String("*", 10 - VB.Len(Ccode(2).Text))
		End Select
		
		' Runs after every change so the employee fields follow the current company range.
		FixAll()
		
	End Sub
	
	''' <summary>
	''' The lookup uses the company code at the same index together with the employee code. Unlike
	''' Ccode_Leave, an empty code leaves the handler without calling FixAll.
	''' </summary>
	Private Sub Ecode_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ecode.Leave
		Dim Index As Short = Ecode.GetIndex(eventSender)
		If VB.IsNothing(RstRslt) Then
			Exit Sub
		End If
		
		Select Case Index
			Case 0, 1
				If Trim(Ecode(Index).Text) = "" Then
					Eepon(Index).Text = ""
					Exit Sub
				Else
                    RstRslt.Open("Select Eepon,Eonoma From Ergaz Where Ccode='" & Replace(Trim(Ccode(Index).Text), "'", "''") & "' And Ecode='" & Replace(Trim(Ecode(Index).Text), "'", "''") & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
                    If (RstRslt.RecordCount > 0) Then
                        Eepon(Index).Text = Trim(RstRslt.Fields(0).Value) & " " & Trim(RstRslt.Fields(1).Value)
                    Else
                        Ecode(Index).Text = ""
                        Eepon(Index).Text = ""
                    End If
				End If
                RstRslt.Close()
			Case 2
				Ecode(2).Text = Trim(Ecode(2).Text)
				Ecode(2).Text = Ecode(2).Text & New String("*", 10 - VB.Len(Ecode(2).Text))
		End Select
		
		FixAll()
		
	End Sub
	
	''' <summary>
	''' Closes KeimScr together with this form and gives CompSel back the True that Load cleared.
	''' </summary>
	Private Sub KeimPrt_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        KeimScr.Close()
		CompSel = True
		RstRslt = Nothing
	End Sub
	
	Private Sub Exodos()
        Me.Close()
	End Sub
	
	Private Sub Find_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Find.Click
		' The index is the fifth character of the button name: 0 and 1 target Ccode(0) and
		' Ccode(1), and 2 and 3 target Ecode(0) and Ecode(1). The handler focuses that field first
		' so the simulated F3 acts on it.
		Dim Index As Short = CShort(VB.Mid(eventSender.name, 5, 1))
		
		If Index <= 1 Then
			Ccode(Index).Focus()
			Call KeimPrt_KeyDown(Me, New System.Windows.Forms.KeyEventArgs(System.Windows.Forms.Keys.F3))
		End If
		
        If Index = 2 Or Index = 3 Then
            Ecode(Index - 2).Focus()
            Call KeimPrt_KeyDown(Me, New System.Windows.Forms.KeyEventArgs(System.Windows.Forms.Keys.F3))
        End If
		
	End Sub
	
	Private Sub KeimPrt_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
		
		If WindowState = System.Windows.Forms.FormWindowState.Minimized Then
			Exit Sub
		End If
		
		' After a search window closes, reactivation copies the chosen
		' code from Gcode into the field that had focus.
		If Keypr = System.Windows.Forms.Keys.F3 Then
			' ActiveControl is still the field that had focus when F3 opened the search window.
			Select Case VB.Left(ActiveControl.Name, 5)
				Case "Ccode"
					Ccode(Ccode.GetIndex(ActiveControl)).Text = Trim(Gcode(0))
					Call Ccode_Leave(Ccode(Ccode.GetIndex(ActiveControl)), New System.EventArgs())
                    ' After taking the code, focus moves from the from-field to the to-field, or
                    ' from the to-field to the pattern box.
                    If Ccode.GetIndex(ActiveControl) = 0 Then Ccode(1).Focus() Else Ccode(2).Focus()
				Case "Ecode"
                    ' The first 10 characters of Gcode(11) must equal Ccode(0), and characters 11
                    ' to 20 give the employee code. A pick from another company is ignored.
                    If Trim(VB.Left(Gcode(11), 10)) = Trim(Ccode(0).Text) Then
                        Ecode(Ecode.GetIndex(ActiveControl)).Text = Trim(VB.Mid(Gcode(11), 11, 10))
                        Call Ecode_Leave(Ecode(Ecode.GetIndex(ActiveControl)), New System.EventArgs())
                        If Ecode.GetIndex(ActiveControl) = 0 Then Ecode(1).Focus() Else Ecode(2).Focus()
                    End If
			End Select
		End If
		
		' When Keypr is 0, activation returns focus to Ccode(0).
		If Keypr = 0 Then
			Ccode(0).Focus()
		End If
		
	End Sub
	
	''' <summary>
	''' Load attaches this handler to every control. A click on anything that is neither a Button
	''' nor named with "Find" re-activates the form.
	''' </summary>
	Private Sub ForAll_Click(ByVal sender As Object, ByVal e As System.EventArgs)
		Dim Obj As System.Windows.Forms.Control
		Obj = CType(sender, Control)
		
        If VB.Left(sender.Name, 4) <> "Find" And Not (TypeOf sender Is System.Windows.Forms.Button) Then
            Activate()
        End If
		
	End Sub
	
	Private Sub Frm_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Click
		Activate()
	End Sub
	
	Private Sub KeimPrt_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Load
		
        Dim myControls As New List(Of Control)
        ' GetNextControl walks the tab order and descends into containers, so nested controls are
        ' collected as well.
        Dim ctrI As Control = Me.GetNextControl(Me, True)
        myControls.Add(ctrI)

        While Not ctrI Is Nothing
            ctrI = Me.GetNextControl(ctrI, True)
            If Not ctrI Is Nothing Then myControls.Add(ctrI)
        End While

        ' Now enum through all items in the list
        For Each x As Control In myControls
            AddHandler x.Click, AddressOf ForAll_Click
        Next
		
		' Places the form a third of the way into the free space of Main's client area. With a
		' client width of 900 and a form width of 600, Left is 100.
		Left = CInt((MainClWid - Me.Width) / 3)
		Top = CInt((MainClHei - Me.Height) / 3)
		
		Keypr = 0
		CompSel = False
		ScrStr = ""
		
        LoadPrtImages(Me, 3, ImgLst, Tools)
		FixColors(Me)
		CountCtrls(Me, FldCnt)
		
		' The pattern boxes start as all asterisks, which PrtData treats as no pattern when the
		' result is 10 asterisks.
		Ccode(2).Text = New String("*", CType(Ccode(2).MaxLength, Integer))
		Ecode(2).Text = New String("*", CType(Ecode(2).MaxLength, Integer))
		
		' Presets both ends of the range to Scomp and runs Ccode_Leave on each. The names then
		' fill in, and FixAll enables the employee fields.
		If Scomp <> "" Then
			Ccode(0).Text = Scomp
            Call Ccode_Leave(Ccode(0), New System.EventArgs())
            Ccode(1).Text = Scomp
            Call Ccode_Leave(Ccode(1), New System.EventArgs())
		End If
		
		FixAll()
		
	End Sub
	
	Private Sub KeimPrt_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        ' Dividing KeyData by &H10000 keeps only the modifier bits, so Shift+F3 gives a nonzero
        ' value and is not handled.
        Dim Shift As Short = eventArgs.KeyData \ &H10000
		
		If Shift = 0 Then
			
			Select Case KeyCode
				
				' Enter and Down both advance through Lbmodule.KeyDown, while Up goes back.
				' Zeroing KeyCode stores 0 in Keypr.
				Case System.Windows.Forms.Keys.Return 'ENTER
                    eventArgs.Handled = True
                    Lbmodule.KeyDown(Me, FldCnt, Me.ActiveControl.TabIndex, True)
					KeyCode = 0
					
				Case System.Windows.Forms.Keys.Up 'UP ARROW
                    eventArgs.Handled = True
                    Lbmodule.KeyUp(Me, FldCnt, Me.ActiveControl.TabIndex, True)
					KeyCode = 0
					
				Case System.Windows.Forms.Keys.Down 'DOWN ARROW
                    eventArgs.Handled = True
                    Lbmodule.KeyDown(Me, FldCnt, Me.ActiveControl.TabIndex, True)
					KeyCode = 0
					
                Case System.Windows.Forms.Keys.Escape 'ESCAPE
                    eventArgs.Handled = True
                    Exodos()

                ' Opens a search only from a from-field or to-field. Keypr stays F3, so
                ' KeimPrt_Activated copies the pick when this form regains focus.
                Case System.Windows.Forms.Keys.F3 'F3
                    eventArgs.Handled = True
                    If VB.Left(ActiveControl.Name, 5) = "Ccode" Then
                        If Ccode.GetIndex(ActiveControl) <= 1 Then
                            LbCompSrch.MdiParent = Main
                            LbCompSrch.Show()
                        End If
                    End If
                    If VB.Left(ActiveControl.Name, 5) = "Ecode" Then
                        If Ecode.GetIndex(ActiveControl) <= 1 Then
                            ErgSrch.MdiParent = Main
                            ErgSrch.Show()
                        End If
                    End If

                Case System.Windows.Forms.Keys.F6 'F6
                    eventArgs.Handled = True
                    ' Epilbut is enabled only while a single company is selected (see FixAll).
                    If Epilbut.Enabled Then Epilbut_Click(Epilbut, New System.EventArgs())

                Case System.Windows.Forms.Keys.F10 'F10
                    eventArgs.Handled = True
                    ' F10 skips the printer dialog and goes straight to file output.
                    PrtData(2)
					KeyCode = 0
					
			End Select
			
		End If
		
		' Unhandled keys and modified keys are stored here too.
		Keypr = KeyCode
		
	End Sub
	
	Private Sub Tools_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button1.Click, Button4.Click, Button3.Click, Button2.Click
        Dim Button As System.Windows.Forms.ToolStripItem = eventSender

        ' A ScrStr without any "1" is cleared, so PrtData outputs every record.
        If InStr(1, ScrStr, "1") = 0 Then ScrStr = ""
		
        ' The position of the clicked item in its strip chooses the action. Positions 1 and 2 are
        ' passed directly as Epil.
        Select Case Button.Owner.Items.IndexOf(Button)
            Case 0 'Οθόνη
                KeimScr.MdiParent = Main
                KeimScr.Show()
            Case 1, 2 'Εκτυπωτής , Αρχείο Pdf
                PrtData(CShort(Button.Owner.Items.IndexOf(Button)))
            Case 3 'Εξοδος
                Exodos()
		End Select

	End Sub
	
	Private Sub FixAll()
		
        ' Employee criteria work only for one company, because Ecode_Leave and Epilbut_Click query
        ' a single company code.
        Ecode(0).Enabled = Ccode(0).Text = Ccode(1).Text And Trim(Ccode(0).Text) <> ""
        Ecode(1).Enabled = Ecode(0).Enabled
        Ecode(2).Enabled = Ecode(0).Enabled
        Find(2).Enabled = Ecode(0).Enabled
        Find(3).Enabled = Ecode(0).Enabled

        ' Clears the employee criteria whenever the company ends differ or ScrStr is set.
        If Ccode(0).Text <> Ccode(1).Text Or ScrStr <> "" Then
            Ecode(0).Text = ""
            Ecode(1).Text = ""
            Ecode(2).Text = New String("*", CType(Ecode(2).MaxLength, Integer))
            Eepon(0).Text = ""
            Eepon(1).Text = ""
        End If

        Epilbut.Enabled = Ecode(0).Enabled

	End Sub
	
	''' <summary>
	''' Epil 1 prints through the print dialog, and any other value writes files. Errors jump to L1,
	''' which reports them and cleans up.
	''' </summary>
	Private Sub PrtData(ByVal Epil As Short)
		
        Dim flInd As Short
        Dim E(2), C(2) As String
		
		On Error GoTo L1
		
		If Epil = 1 Then 'Εκτυπωτής
            If ComDlgPrint.ShowDialog() = DialogResult.Cancel Then
                MsgBox("Η ενέργεια ακυρώθηκε.", MsgBoxStyle.OkOnly, "Πρόβλημα Εκτύπωσης")
                Exit Sub
            End If
		Else 'Αρχείο Pdf
			FlExtName = "C:\Prt.Rtf"
			System.Windows.Forms.Application.DoEvents()
            If Not GetFile("", "") Then GoTo L1
			' flInd is the position of the extension dot. A dot that sits only in a folder name,
			' as in "C:\a.b\Prt", resets it to 0, so the value is appended at the end instead.
			flInd = InStrRev(FlExtName, ".")
			If flInd < InStrRev(FlExtName, "\") Then flInd = 0
		End If
		
		E(0) = Ecode(0).Text
		E(1) = Ecode(1).Text
		E(2) = Ecode(2).Text
		FixOria(E(0), E(1), E(2), 10)
		
		C(0) = Ccode(0).Text
		C(1) = Ccode(1).Text
		C(2) = Ccode(2).Text
		FixOria(C(0), C(1), C(2), 10)
		
		Sql = "Select Ergaz.*,Yafm,Ydoy,Tepon,Todos,Tafm,Iepon,Imemo,Cepon,Codos,Cpolh,Ctk,Ceidcomp,Camt,Cthlef,Cafmtayf,CypokIka,Cdoy,Yepon,Yonoma,Ypateras,Yodos,Ypolh,Ytayf,Ythlef From Ergaz Inner Join Company On Ergaz.Ccode=Company.Ccode Where Ergaz.EypalOrom<=2 "
		
		' The company conditions are added only when some company criterion is given. The employee
		' conditions are nested inside them, so they apply only together with a company filter.
		If C(0) <> "" Or C(1) <> "" Or (C(2) <> "" And C(2) <> New String("*", 10)) Then
			Sql = Sql & "And Ergaz.Ccode>='" & Replace(Trim(C(0)), "'", "''") & "' And Ergaz.Ccode<='" & Replace(Trim(C(1)), "'", "''") & "'"
			If C(2) <> "" And C(2) <> New String("*", 10) Then
				Sql = Sql & " And Ergaz.Ccode Like '" & Replace(Trim(C(2)), "'", "''") & "'"
			End If
            If E(0) <> "" Or E(1) <> "" Or (E(2) <> "" And E(2) <> New String("*", 10)) Then
                Sql = Sql & " And Ergaz.Ecode>='" & Replace(Trim(E(0)), "'", "''") & "' And Ergaz.Ecode<='" & Replace(Trim(E(1)), "'", "''") & "'"
                If E(2) <> "" And E(2) <> New String("*", 10) Then
                    Sql = Sql & " And Ergaz.Ecode Like '" & Replace(Trim(E(2)), "'", "''") & "'"
                End If
            End If
		End If
		
		' Sorting matches Epilbut_Click, so record positions line up with the order that ScrStr
		' uses.
		Sql = Sql & " Order By Ergaz.Ccode,Ergaz.Eepon"
		
        RstRslt.Open(Sql, MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
		If RstRslt.RecordCount > 0 Then
            RstRslt.MoveFirst()
            Dim I As Integer = 1
            Do
                ' ScrStr acts as a mask by record position. "101" outputs records 1 and 3, and an
                ' empty ScrStr outputs all of them.
                If ScrStr = "" Or (Mid(ScrStr, I, 1) = "1" And ScrStr <> "") Then
                    ' The template is reloaded for each record, so FixKeim always starts from
                    ' unfilled text.
                    Rkeim.Rtf = KeimDt.KeimRtf(KeimDt.Rkeim)
                    FixKeim(RstRslt, Rkeim)
                    If Epil = 1 Then
                        Rkeim.SelectionStart = 0
                        Rkeim.SelectionLength = Len(Rkeim.Text)

                        Keimeno = Rkeim.Text
                        PrtFont = New Font("Courier New", 9.75)

                        Dim PrtSettings As System.Drawing.Printing.PrinterSettings = ComDlgPrint.PrinterSettings
                        ' Each record gets a new PrintDocument with the chosen printer settings.
                        ' StandardPrintController prints without a progress dialog.
                        ComDlgPrint.Document = New System.Drawing.Printing.PrintDocument()
                        ComDlgPrint.Document.PrinterSettings = PrtSettings
                        ComDlgPrint.Document.PrintController = New System.Drawing.Printing.StandardPrintController()
                        AddHandler Me.ComDlgPrint.Document.PrintPage, AddressOf PrintPage
                        ComDlgPrint.Document.Print()
                        ' The handler is removed after the synchronous Print, so each document has
                        ' only its own handler.
                        RemoveHandler Me.ComDlgPrint.Document.PrintPage, AddressOf PrintPage
                    Else
                        Dim E_PdfFl As String
                        If flInd Then
                            ' Inserts the record's second field before the last dot of the file
                            ' name. For example, "C:\Prt.Rtf" with the value 123 becomes
                            ' "C:\Prt123.Rtf".
                            E_PdfFl = VB.Left(FlExtName, flInd - 1) & Trim(RstRslt.Fields(1).Value) & VB.Right(FlExtName, Len(FlExtName) - flInd + 1)
                        Else
                            E_PdfFl = FlExtName & Trim(RstRslt.Fields(1).Value)
                        End If
                        IO.File.WriteAllText(E_PdfFl, KeimDt.KeimRtf(Rkeim))
                    End If
                End If
                RstRslt.MoveNext()
                I = I + 1
            Loop Until RstRslt.EOF
		
			If Epil = 2 Then
				Call ErrMess(43, "", "", 0)
			End If
		End If
		
        RstRslt.Close()
		
L1: 
		
		If Err.Number <> 0 Then MsgBox(Err.Description, MsgBoxStyle.OkOnly, "Πρόβλημα Εκτύπωσης")
		' An error jumps here with the recordset possibly still open, and
		' the next Open on it would fail.
		If RstRslt.State = ADODB.ObjectStateEnum.adStateOpen Then
            RstRslt.Close()
		End If
		
        ' Reset whether or not an error occurred. The next run then outputs every record, and
        ' activation returns focus to Ccode(0).
        ScrStr = ""
        Keypr = 0
		On Error GoTo 0
	End Sub

    ''' <summary>
    ''' Runs once per page. StartChar and StartLine are static so the position carries over between
    ''' pages, and both return to 0 after the last page so the next document starts at the top.
    ''' </summary>
    Private Sub PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        Static StartChar As Integer
        Static StartLine As Integer
        Dim PrFont As Font = Rkeim.Font
        Dim PrHei, PrWid, PrLeft, PrTop, LinesFilled, CharsFitted, LinesPerPage As Integer
        Dim PrRect As Rectangle
        Dim PrFormat As StringFormat
        Dim PgSet As System.Drawing.Printing.PageSettings = ComDlgPrint.Document.DefaultPageSettings

        ' The printable area is the paper size minus the margins.
        PrHei = PgSet.PaperSize.Height - PgSet.Margins.Top - PgSet.Margins.Bottom
        PrWid = PgSet.PaperSize.Width - PgSet.Margins.Left - PgSet.Margins.Right
        PrLeft = ComDlgPrint.Document.DefaultPageSettings.Margins.Left
        PrTop = ComDlgPrint.Document.DefaultPageSettings.Margins.Top
        PgSet = Nothing

        ' With a height of 1000 and a font height of 16, 62 lines fit on a page.
        LinesPerPage = CInt(Math.Floor(PrHei / PrFont.Height))
        PrRect = New Rectangle(PrLeft, PrTop, PrWid, PrHei)

        If Not Rkeim.WordWrap Then
            PrFormat = New StringFormat(StringFormatFlags.NoWrap)
            PrFormat.Trimming = StringTrimming.EllipsisWord
            Dim LineNo As Integer
            ' The last page stops at the final line of Rkeim. Each line is drawn in its own row
            ' and cut with an ellipsis rather than wrapped.
            For LineNo = StartLine To Math.Min(StartLine + LinesPerPage - 1, Rkeim.Lines.Length - 1)
                e.Graphics.DrawString(Rkeim.Lines(LineNo), PrFont, Brushes.Black, New RectangleF(PrLeft, PrTop + PrFont.Height * (LineNo - StartLine), PrWid, PrFont.Height), PrFormat)
            Next
            StartLine = StartLine + LinesPerPage
            If StartLine >= Rkeim.Lines.Length Then
                e.HasMorePages = False
                StartLine = 0
            Else
                e.HasMorePages = True
            End If
        Else
            PrFormat = New StringFormat(StringFormatFlags.LineLimit)
            ' With LineLimit, MeasureString counts only the characters on lines that fit whole.
            ' Mid takes StartChar + 1 because it is 1-based, while Substring is 0-based.
            e.Graphics.MeasureString(Mid(Rkeim.Text, StartChar + 1), PrFont, New SizeF(PrWid, PrHei), PrFormat, CharsFitted, LinesFilled)
            e.Graphics.DrawString(Rkeim.Text.Substring(StartChar, CharsFitted), PrFont, Brushes.Black, PrRect, PrFormat)
            StartChar = StartChar + CharsFitted
            If StartChar < Rkeim.Text.Length Then
                e.HasMorePages = True
            Else
                e.HasMorePages = False
                StartChar = 0
            End If
        End If
    End Sub
End Class
