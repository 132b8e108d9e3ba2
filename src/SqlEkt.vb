' Lets the user edit an SQL statement in the rich-text box Rsql, keep it in .Sql files and run it
' against MisCon as a printed report. Toolbar clicks go by item position to LoadFl, SaveFl,
' ExecSql or Exodos, and Esc also reaches Exodos. LoadFl and SaveFl share the global GlbPath as
' the starting folder and SqlFlName as the current file, and both reset KeimChng, which Exodos
' reads before closing. ExecSql pads each column to a width set by its ADO type, builds one header
' line and one text line per row, and hands them to a new Lbprint form.
Option Strict Off
Option Explicit On
Imports Microsoft.VisualBasic.Compatibility
Public Class SqlEkt
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Unsaved-changes flag read by Exodos; form load, a load and a completed save set it False.
	''' </summary>
	Private KeimChng As Boolean
	''' <summary>
	''' Path of the file last chosen in LoadFl or SaveFl.
	''' </summary>
	Private SqlFlName As String
	
	Private Sub SqlEkt_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
		' Esc (ASCII 27) goes through Exodos, so it gets the same unsaved-changes prompt as the
		' Quit button.
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		If KeyAscii = 27 Then
			Exodos()
		End If
		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	
	''' <summary>
	''' Attached in the Load handler to every control in the tab chain; a click on one that is not a
	''' Button and whose name does not start with "Find" re-activates the form.
	''' </summary>
	Private Sub ForAll_Click(ByVal sender As Object, ByVal e As System.EventArgs)
		Dim ctrl As System.Windows.Forms.Control
		ctrl = CType(sender, System.Windows.Forms.Control)
		If Microsoft.VisualBasic.Left(CStr(sender.Name), 4) <> "Find" And Not (TypeOf sender Is System.Windows.Forms.Button) Then
			Me.Activate()
		End If
	End Sub
	
	Private Sub Frm_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Click
		Me.Activate()
	End Sub
	
	Private Sub SqlEkt_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		Dim ctrlList As New List(Of System.Windows.Forms.Control)
		Dim ctrl As System.Windows.Forms.Control
		' Walks the tab order starting from the form itself; GetNextControl returns Nothing after
		' the last control, which ends the loop.
		ctrl = CType(Me, System.Windows.Forms.Control).GetNextControl(CType(Me, System.Windows.Forms.Control), True)
		ctrlList.Add(ctrl)
		While Not ctrl Is Nothing
			ctrl = CType(Me, System.Windows.Forms.Control).GetNextControl(ctrl, True)
			If Not ctrl Is Nothing Then ctrlList.Add(ctrl)
		End While
		For Each ctrl In ctrlList
			AddHandler ctrl.Click, AddressOf Me.ForAll_Click
		Next 
		
		' Places the form 50 twips from the top and 100 twips from the left, converted to pixels
		' for the current screen.
		Me.Top = VB6.TwipsToPixelsY(50)
		Me.Left = VB6.TwipsToPixelsX(100)
		
		FixColors(Me)
		KeimChng = False
	End Sub
	
	''' <summary>
	''' The action comes from the clicked item's position in its toolbar, not from which ButtonN it
	''' is, so reordering the toolbar items changes what each one does.
	''' </summary>
	Private Sub Tools_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button1.Click, Button2.Click, Button3.Click, Button4.Click
		Dim Button As System.Windows.Forms.ToolStripItem = CType(eventSender, System.Windows.Forms.ToolStripItem)
		Select Case Button.Owner.Items.IndexOf(Button)
			Case 0
				'load file
				LoadFl()
			Case 1
				'Save File
				Call SaveFl()
			Case 2
				'Execute
				Call ExecSql()
			Case 3
				'Quit
				Call Exodos()
		End Select
	End Sub
	
	''' <summary>
	''' Answering Yes to the save prompt returns without closing, leaving the form open so the user
	''' can save; No, or no pending changes, closes the form.
	''' </summary>
	Private Sub Exodos()
        'São kleiso ama den Eho sosei tin eryasia.
		If KeimChng Then
			If (MsgBox("Θέλετε να αποθηκεύσετε τις αλλαγές;", MsgBoxStyle.YesNo + MsgBoxStyle.Information, "ΠΡΟΣΟΧΗ") = MsgBoxResult.Yes) Then Exit Sub
		End If
		Me.Close()
	End Sub
	
	Private Sub SaveFl()
		On Error GoTo ErrHandle
		'________________________________________________________________
		'|
		'| Onoma   : SaveFl
		'| Skopos  : Apothikevsi tou keimenou tis loipis ekdosis
		'| Eisodos :
		'| Exodos  : To arxeio me ti loipi ekdosi
		'| Elegxos Lathuan : no
		'| Teleutaia Allagi: 16/06/96
		'|_______________________________________________________________
		Dim Counter As Short
		Dim Longi As Short
		ComDlgOpen.Title = "Ονομα αρχείου εκτύπωσης"
		ComDlgSave.Title = "Ονομα αρχείου εκτύπωσης"
		' The default name is Ekt.Sql in GlbPath, which is expected to end with a backslash as set
		' below; without a GlbPath the program folder is used.
		If GlbPath <> "" Then 
			ComDlgOpen.FileName = GlbPath & "Ekt.Sql"
			ComDlgSave.FileName = GlbPath & "Ekt.Sql"
		Else 
			ComDlgOpen.FileName = My.Application.Info.DirectoryPath & "\Ekt.Sql"
			ComDlgSave.FileName = My.Application.Info.DirectoryPath & "\Ekt.Sql"
		End If
		If ComDlgSave.ShowDialog = System.Windows.Forms.DialogResult.Cancel Then Exit Sub
		ComDlgOpen.FileName = ComDlgSave.FileName
		' Scans the chosen path backwards for the last backslash and keeps everything up to and
		' including it, e.g. C:\Rep\Ekt.Sql gives GlbPath C:\Rep\, so the next dialog starts in
		' that folder.
		Longi = Len(ComDlgOpen.FileName)
		For Counter = Longi To 1 Step - 1
			If Mid(ComDlgOpen.FileName, Counter, 1) = "\" Then
				GlbPath = Microsoft.VisualBasic.Left(ComDlgOpen.FileName, Counter)
				Exit For 
			End If
		Next Counter
		
		SqlFlName = ComDlgOpen.FileName
		' The overwrite question comes after the dialog; Cancel, the default button, leaves the
		' file and KeimChng untouched.
		If Dir(SqlFlName) <> "" Then
			If MsgBox("To αρχείο υπάρχει ήδη.", MsgBoxStyle.OkCancel + MsgBoxStyle.Critical + MsgBoxStyle.DefaultButton2, "ΠΡΟΣΟΧΗ !!!") = MsgBoxResult.Cancel Then Exit Sub
		End If
		' WriteAllText replaces the whole file with the text KeimDt.KeimRtf returns for Rsql.
		IO.File.WriteAllText(SqlFlName, KeimDt.KeimRtf(Rsql))
		' This is reached only after the file is written. Any error jumps straight to ErrHandle and
		' leaves the flag as it was.
		KeimChng = False
		Exit Sub
		
ErrHandle: 
		MsgBox(Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
	End Sub
	
	Private Sub LoadFl()
		On Error GoTo ErrHandle
		'________________________________________________________________
		'|
		'| Onoma   : LoadFl
		'| Skopos  : Kanei load tin loipi ekdosi
		'| Eisodos :
		'| Exodos  : To arxeio me ti loipi ekdosi
		'| Elegxos Lathuan : no
		'| Teleutaia Allagi: 16/06/96
		'|_______________________________________________________________
		If GlbPath <> "" Then 
			' Only the starting folder is set here, not a default file name as in SaveFl.
			ComDlgOpen.InitialDirectory = GlbPath
			ComDlgSave.InitialDirectory = GlbPath
		Else 
			ComDlgOpen.InitialDirectory = My.Application.Info.DirectoryPath
			ComDlgSave.InitialDirectory = My.Application.Info.DirectoryPath
		End If
		ComDlgOpen.Filter = "Sql(*.Sql)|*.Sql"
		ComDlgSave.Filter = "Sql(*.Sql)|*.Sql"
		ComDlgOpen.FilterIndex = 0
		ComDlgSave.FilterIndex = 0
		ComDlgOpen.Title = "Επιλογή Αρχείου Εκτύπωσης"
		ComDlgSave.Title = "Επιλογή Αρχείου Εκτύπωσης"
		If ComDlgOpen.ShowDialog = System.Windows.Forms.DialogResult.Cancel Then Exit Sub
		ComDlgSave.FileName = ComDlgOpen.FileName
		SqlFlName = ComDlgOpen.FileName
		' A name for a file that does not exist leaves Rsql's text as it is while KeimChng is
		' still reset. The file is read as RTF, so a file that is not RTF raises an error reported
		' by ErrHandle.
		If Dir(SqlFlName) <> "" Then
			Rsql.LoadFile(SqlFlName, System.Windows.Forms.RichTextBoxStreamType.RichText)
		End If
		KeimChng = False
		Exit Sub
		
ErrHandle: 
		MsgBox(Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
	End Sub
	
	
	Private Sub ExecSql()
		
		Dim Frm As New Lbprint
		Dim Sql As New ADODB.Recordset
		
        On Error GoTo errorhand
		'________________________________________________________________
		'|
		'| Onoma   : ExecSql
		'| Skopos  : Ektelei prepi sql entoli
		'| Eisodos :
		'| Exodos  :
		'| Elegxos Lathuan : no
		'| Teleutaia Allagi: 1/7/94
		'|_______________________________________________________________
		Dim txtFld As String
		Dim txtData As String
		Dim txtTitle As String = ""
		' Byte: a DefinedSize above 255 overflows on assignment and ends in errorhand.
		Dim mscharend As Byte
		Dim ccount As Integer
		
		' The static read-only cursor gives a real RecordCount and allows MoveFirst; the whole
		' text of Rsql is sent as the query.
		Sql.Open(Rsql.Text, MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
		If Sql.RecordCount > 0 Then
			' Header columns: numeric types are right-aligned to 10, 12 or 5 characters, other
			' types left-aligned to DefinedSize, with 255 taken as 40; each column ends in a bar.
			For ccount = 0 To Sql.Fields.Count - 1
				txtFld = Sql.Fields(ccount).Name
				Select Case Sql.Fields(ccount).Type
					Case ADODB.DataTypeEnum.adSmallInt
						If Len(txtFld) <= 10 Then txtFld = New String(" ", 10 - Len(txtFld)) & txtFld
					Case ADODB.DataTypeEnum.adInteger
						If Len(txtFld) <= 12 Then txtFld = New String(" ", 12 - Len(txtFld)) & txtFld
					Case ADODB.DataTypeEnum.adUnsignedTinyInt
						If Len(txtFld) <= 5 Then txtFld = New String(" ", 5 - Len(txtFld)) & txtFld
					Case Else
						mscharend = Sql.Fields(ccount).DefinedSize
						If mscharend = 255 Then mscharend = 40
						If Len(txtFld) < mscharend Then txtFld = txtFld & New String(" ", mscharend - Len(Sql.Fields(ccount).Name))
				End Select
				txtTitle = txtTitle & txtFld & "|"
			Next ccount
			' A header of 232 characters or more is refused with message 31 and nothing is shown;
			' e.g. six text columns of 40 plus their bars make 246.
			If Len(txtTitle) < 232 Then
				
				Frm.MdiParent = Main
				Frm.Show()
				
				Frm.InitTitles("", "")
				' RecordCount above zero guarantees at least one row, so the loop body runs before
				' the first EOF test.
				Sql.MoveFirst()
				Do 
					txtData = ""
					For ccount = 0 To Sql.Fields.Count - 1
						Select Case Sql.Fields(ccount).Type
							Case ADODB.DataTypeEnum.adSmallInt
								' The width is 10, or the name length if longer, matching the
								' header; the value is divided by 100 with two decimals, e.g.
								' 12345 becomes "    123.45". A value too wide for its column is
								' replaced by asterisks.
								mscharend = 10
								If Len(Sql.Fields(ccount).Name) > 10 Then mscharend = Len(Sql.Fields(ccount).Name)
								txtFld = If(IsDBNull(Sql.Fields(ccount).Value), "", Format(Sql.Fields(ccount).Value / 100, "###,##0.00"))
								If Len(txtFld) <= mscharend Then
									txtFld = New String(" ", mscharend - Len(txtFld)) & txtFld
								Else 
									txtFld = New String("*", mscharend)
								End If
								txtFld = txtFld & " "
							Case ADODB.DataTypeEnum.adInteger
								mscharend = 12
								If Len(Sql.Fields(ccount).Name) > 12 Then mscharend = Len(Sql.Fields(ccount).Name)
								' Named columns get fixed scaling: Khmeres and Khour divide by
								' 1000 with three decimals, Khours and KprAsth by 10 with one;
								' other integers divide by 100 with two, as small integers do.
								Select Case Sql.Fields(ccount).Name
									Case "Khmeres", "Khour"
										txtFld = Format(Sql.Fields(ccount).Value / 1000, "##,##0.000")
										'Thewri oti prokeitai gia posota.
									Case "Khours", "KprAsth"
										txtFld = Format(Sql.Fields(ccount).Value / 10, "##,##0.0")
										'Thewri oti prokeitai gia didesima me 1 keno.
									Case Else
										If Not IsDBNull(Sql.Fields(ccount).Value) Then
											txtFld = Format(Sql.Fields(ccount).Value / 100, "###,##0.00")
										Else 
											' A null becomes blanks of the name length plus one,
											' then is padded to the width.
											txtFld = New String(" ", Len(Sql.Fields(ccount).Name) + 1)
										End If
								End Select
								If Len(txtFld) <= mscharend Then
									txtFld = New String(" ", mscharend - Len(txtFld)) & txtFld
								Else 
									txtFld = New String("*", mscharend)
								End If
								txtFld = txtFld & " "
							Case ADODB.DataTypeEnum.adUnsignedTinyInt
								mscharend = 5
								If Len(Sql.Fields(ccount).Name) > 5 Then mscharend = Len(Sql.Fields(ccount).Name)
								txtFld = Format(Sql.Fields(ccount).Value, "##0")
								If Len(txtFld) <= mscharend Then
									txtFld = New String(" ", mscharend - Len(txtFld)) & txtFld
								Else 
									txtFld = New String("*", mscharend)
								End If
								txtFld = txtFld & " "
							Case Else
								' Text values are padded on the right to the column width plus
								' one, so the trailing blank lines up with the header's bar;
								' values already that long are not cut.
								If Not IsDBNull(Sql.Fields(ccount).Value) Then
									If Len(Sql.Fields(ccount).Name) < IIf(Sql.Fields(ccount).DefinedSize = 255, 40, Sql.Fields(ccount).DefinedSize) Then
										txtFld = Sql.Fields(ccount).Value & New String(" ", Math.Max(0, IIf(Sql.Fields(ccount).DefinedSize = 255, 40, Sql.Fields(ccount).DefinedSize) + 1 - Len(Sql.Fields(ccount).Value)))
									Else 
										txtFld = Sql.Fields(ccount).Value & New String(" ", Math.Max(0, Len(Sql.Fields(ccount).Name) + 1 - Len(Sql.Fields(ccount).Value)))
									End If
								Else 
									txtFld = New String(" ", Len(Sql.Fields(ccount).Name) + 1)
								End If
						End Select
						txtData = txtData & txtFld
					Next ccount
					Frm.PutLine(txtData & "1    ", "")
					Sql.MoveNext()
				Loop Until Sql.EOF
				' Titles and print setup come after all rows; the header's length is passed to
				' Initprint as the line width.
				Frm.FixTitles("Οριζόμενη Εκτύπωση", 0, False)
				Frm.FixTitles(txtTitle, 1, True)
				Frm.Initprint(Len(txtTitle), 2, 0, 0, True, True, False, "", "Example Trading Co", "")
				Frm.PictPages()
			Else 
				Call ErrMess(31, "", "", 0)
			End If
		Else 
			' An empty result gives message 18 instead of a report.
			Call ErrMess(18, "", "", 0)
		End If
		Sql.Close()
		
        GoTo ExitHere
errorhand:
		MsgBox(Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
ExitHere:
		' Reached both on success and after an error; the state check skips a second Close after
		' the normal one above.
		If Sql.State <> ADODB.ObjectStateEnum.adStateClosed Then Sql.Close()
		Sql = Nothing

	End Sub
End Class
