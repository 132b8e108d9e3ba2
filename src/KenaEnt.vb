' Shows a scanned image of a blank form, chosen from the EntEpil drop-down, inside a scrollable
' Frame, and sends that image to the printer. Choosing an entry loads a JPEG from the application
' folder into Pict, sizes both scroll bars' ranges to the image and returns the view to the
' top-left corner. The scroll bars, the mouse wheel and the arrow keys all move the view by giving
' Pict negative Top/Left offsets inside Frame. KeysEnable is shared between the drop-down handlers
' and KeyDown so that the arrow keys stop scrolling while the list is open. PrtData builds a new
' PrintDocument for each print, and PrintPage stretches the current image over the printable area.
Option Strict Off
Option Explicit On
Imports Microsoft.VisualBasic.Compatibility
Public Class KenaEnt
	Inherits System.Windows.Forms.Form
	''' <summary>
	''' Passed only to CountCtrls during Load; no other member of this form reads it.
	''' </summary>
	Dim FldCnt As Short 'μετρητής που δίνει το πλήθος των πεδίων στη ευρετική αναζητηση
	''' <summary>
	''' Set to True at Load, set to False when the drop-down list opens and set back to True when
	''' the drop-down loses focus; KeyDown scrolls with the arrow keys only while it is True.
	''' </summary>
	Dim KeysEnable As Boolean
	
	''' <summary>
	''' Escape is caught here, before any control handles it, and closes the form; True marks the
	''' key as consumed. For every other key the function returns False without calling the base
	''' implementation.
	''' </summary>
	Protected Overloads Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
		If keyData = Keys.Escape Then
			ProcessCmdKey = True
			Exodos()
		End If
	End Function
	
	Private Sub EntEpil_DropDown(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles EntEpil.DropDown
        KeysEnable = False
	End Sub
	
	Private Sub EntEpil_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles EntEpil.Leave
        KeysEnable = True
	End Sub
	
	''' <summary>
	''' Wheel scrolling is vertical only and moves the view by a number of pixels scaled by the
	''' system scroll-line setting and by Pict's font size.
	''' </summary>
	Private Sub Pict_MouseWheel(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Pict.MouseWheel
		Dim ByteDiff As Integer 'Number of bytes to move in each direction
		
		' One notch down gives Delta -120; with 3 scroll lines, CInt(-120*3/120) is -3, and -3
		' times a font size of 8.25 is -24.75, which is stored in the Integer as -25. A positive
		' Delta gives a positive ByteDiff and scrolls up.
		ByteDiff = CInt(e.Delta * SystemInformation.MouseWheelScrollLines / 120) * Pict.Font.Size
		
		If ByteDiff < 0 Then 'Move down
			' Setting Value above Maximum throws, so the step is applied only while the result
			' stays below the last position at which the frame still shows image.
			If VScroll.Value + (ByteDiff * -1) < (VScroll.Maximum - VScroll.LargeChange + 1) Then
				VScroll.Value = VScroll.Value + (ByteDiff * -1)
			End If
		Else 'Move up
			If VScroll.Value > 0 Then
				' Subtracting ByteDiff moves the view up, clamped at 0: with Value 10 and ByteDiff
				' 25 the result would be -15, so Value is set to 0.
				If VScroll.Value + (ByteDiff * -1) > 0 Then VScroll.Value = VScroll.Value + (ByteDiff * -1) Else VScroll.Value = 0
			End If
		End If
		
	End Sub
	
	''' <summary>
	''' Maps each list index to one image file in the application folder. An index of -1, or any
	''' index above 43, leaves the current image in place.
	''' </summary>
	Private Sub EntEpil_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles EntEpil.SelectedIndexChanged
		On Error GoTo L0
		
		' Kept so the replaced image can be disposed once the new one is shown; an image from
		' Image.FromFile keeps its file locked until it is disposed.
		Dim OldImg As Image = Pict.Image
		Select Case EntEpil.SelectedIndex
			Case 0 'Προσωρυηνή Δήλωση Φόρου
				Pict.Image = Image.FromFile(My.Application.Info.DirectoryPath & "/Pros.jpg")
				
			Case 1 'Οριστική Δήλωση Μισθωτών - Επιχειρημ
				Pict.Image = Image.FromFile(My.Application.Info.DirectoryPath & "/Orist.jpg")
				
			Case 2 'Οριστική Δήλωση Ελευθ. Επαγγελ.
				Pict.Image = Image.FromFile(My.Application.Info.DirectoryPath & "/E20.jpg")
				
			Case 3 'Οριστική Δήλωση Εμπ-Επιχ
				Pict.Image = Image.FromFile(My.Application.Info.DirectoryPath & "/E21.jpg")
				
			Case 4 'Αποδείξεις Πληρωμών με αναλυση
				Pict.Image = Image.FromFile(My.Application.Info.DirectoryPath & "/ApodBig.jpg")
				
			Case 5
				Pict.Image = Image.FromFile(My.Application.Info.DirectoryPath & "/ApodOne.jpg")
				
			Case 6
				Pict.Image = Image.FromFile(My.Application.Info.DirectoryPath & "/ApodTwo.jpg")
				
			Case 7 'Απόδοση Φόρου Απολυομένων
				Pict.Image = Image.FromFile(My.Application.Info.DirectoryPath & "/Apol1.jpg")
				
			Case 8 'Απόδοση Φόρου Απολυομένων Σελ2
				Pict.Image = Image.FromFile(My.Application.Info.DirectoryPath & "/Apol2.jpg")
				
			Case 9
				Pict.Image = Image.FromFile(My.Application.Info.DirectoryPath & "/BebApod.jpg")
				
			Case 10 'Βεβαιώσεις Αποδοχών Λοιπων
				Pict.Image = Image.FromFile(My.Application.Info.DirectoryPath & "/BebRst.jpg")
				
			Case 11 'Αποδείξεις Πληρωμών Οικοδομικών εργων
				Pict.Image = Image.FromFile(My.Application.Info.DirectoryPath & "/ApodOik.jpg")
				
			Case 12 'Πίνακας Προσωπικού ΙΚΑ
				Pict.Image = Image.FromFile(My.Application.Info.DirectoryPath & "/PinPros.jpg")
				
			Case 13 'Κατάσταση Επιδοτήσεων
				Pict.Image = Image.FromFile(My.Application.Info.DirectoryPath & "/Epid.jpg")
				
			Case 14 'Βεβαιωση Απόλυσης Ορισμένου
				Pict.Image = Image.FromFile(My.Application.Info.DirectoryPath & "/E71.jpg")
				
			Case 15 'Βεβαιωση Απόλυσης Ορισμένου Σελ - 2
				Pict.Image = Image.FromFile(My.Application.Info.DirectoryPath & "/E72.jpg")
				
			Case 16 'Βεβαιωση Απόλυσης Ορισμένου τρίτεροφο
				Pict.Image = Image.FromFile(My.Application.Info.DirectoryPath & "/E73.jpg")
				
			Case 17 'Γνωστοποίηση Όρων Ατομικής Συμβάσεως Εργασίας
				Pict.Image = Image.FromFile(My.Application.Info.DirectoryPath & "/AtomSymb.jpg")
				
			Case 18 'Αναγγελία Οικειοθελούς Αποχώρησης
				Pict.Image = Image.FromFile(My.Application.Info.DirectoryPath & "/E51.jpg")
				
			Case 19 'Αναγγελία Οικειοθελούς Αποχώρησης 2
				Pict.Image = Image.FromFile(My.Application.Info.DirectoryPath & "/E52.jpg")
				
			Case 20 'Αναγγελία Οικειοθελούς Αποχώρησης 3
				Pict.Image = Image.FromFile(My.Application.Info.DirectoryPath & "/E53.jpg")
				
			Case 21 'Καταγγελία Συμβάσεως Εργασίας
				Pict.Image = Image.FromFile(My.Application.Info.DirectoryPath & "/E61.jpg")
				
			Case 22 'Καταγγελία Συμβάσεως Εργασίας 2
				Pict.Image = Image.FromFile(My.Application.Info.DirectoryPath & "/E62.jpg")
				
			Case 23 'Καταγγελία Συμβάσεως Εργασίας 3
				Pict.Image = Image.FromFile(My.Application.Info.DirectoryPath & "/E63.jpg")
				
			Case 24 'Αναγγελία Πρόσληψης / Match Bion
				Pict.Image = Image.FromFile(My.Application.Info.DirectoryPath & "/E31.jpg")
				
			Case 25 'Αναγγελία Πρόσληψης / Match Bion 2
				Pict.Image = Image.FromFile(My.Application.Info.DirectoryPath & "/E32.jpg")
				
			Case 26 'Αναγγελία Πρόσληψης / Match Bion  Ξενοδοχείων
				Pict.Image = Image.FromFile(My.Application.Info.DirectoryPath & "/E33.jpg")
				
			Case 27 'Όροι Ατομικής Σύμβασης Εργασίας Μερικής Απασχόλησης
				Pict.Image = Image.FromFile(My.Application.Info.DirectoryPath & "/Meriki.jpg")
				
			Case 28 'Αίτηση Απογραφή Ασφαλισμένου Σελ1
				Pict.Image = Image.FromFile(My.Application.Info.DirectoryPath & "/ApogAsf1.jpg")
				
			Case 29 'Αίτηση Απογραφή Ασφαλισμένου Σελ2
				Pict.Image = Image.FromFile(My.Application.Info.DirectoryPath & "/ApogAsf2.jpg")
				
			Case 30 'Αίτηση Βεβαίωσης Μή Οφειλής
				Pict.Image = Image.FromFile(My.Application.Info.DirectoryPath & "/BebNoOf.jpg")
				
			Case 31
				Pict.Image = Image.FromFile(My.Application.Info.DirectoryPath & "/ApogErg1.jpg")
				
			Case 32
				Pict.Image = Image.FromFile(My.Application.Info.DirectoryPath & "/ApogErg2.jpg")
				
			Case 33
				Pict.Image = Image.FromFile(My.Application.Info.DirectoryPath & "/ApogErg3.jpg")
				
			Case 34
				Pict.Image = Image.FromFile(My.Application.Info.DirectoryPath & "/ApogErg4.jpg")
				
			Case 35 'Ειδικό Βιβλίο Υπερωριών
				Pict.Image = Image.FromFile(My.Application.Info.DirectoryPath & "/Yperor.jpg")
				
			Case 36 'Επιδότηση Ημερομισθίου
				Pict.Image = Image.FromFile(My.Application.Info.DirectoryPath & "/EpidHm.jpg")
				
			Case 37 'Βιβλίο Αδειών1
				Pict.Image = Image.FromFile(My.Application.Info.DirectoryPath & "/E11.jpg")
				
			Case 38 'Βιβλίο Αδειών2
				Pict.Image = Image.FromFile(My.Application.Info.DirectoryPath & "/E12.jpg")
				
			Case 39 'Βεβαίωση Εποχικότητας
				Pict.Image = Image.FromFile(My.Application.Info.DirectoryPath & "/Epoxikot.jpg")
				
			Case 40 'Αναγγελία Απασχόλησης Συγγενών
				Pict.Image = Image.FromFile(My.Application.Info.DirectoryPath & "/AnagSyg.jpg")
				
			Case 41 'Πρακτική Σπουδαστών Σελ1
				Pict.Image = Image.FromFile(My.Application.Info.DirectoryPath & "/E351.jpg")
				
			Case 42 'Πρακτική Σπουδαστών Σελ2
				Pict.Image = Image.FromFile(My.Application.Info.DirectoryPath & "/E352.jpg")
				
			Case 43 'Ημερήσια Απασχόληση Οικοδόμων
				Pict.Image = Image.FromFile(My.Application.Info.DirectoryPath & "/E12Oik.jpg")
				
		End Select
		
		' If FromFile failed, the error handler resumed past the assignment and Pict.Image is
		' still OldImg, so the image on screen is not disposed.
		If OldImg IsNot Nothing AndAlso OldImg IsNot Pict.Image Then OldImg.Dispose()
		If EntEpil.SelectedIndex <> -1 Then
			
			' Only narrows the form, to the image width plus the scroll bar and 10 pixels; it
			' never widens it. A resize also runs KenaEnt_Resize, which lays out Frame again.
			If Me.Width > Pict.Image.Width Then Me.Width = Pict.Image.Width + VScroll.Width + 10
			
			' A WinForms scroll bar can only reach Maximum - LargeChange + 1, so the highest
			' reachable value equals image size minus frame size. For an image 2480 wide, a frame
			' 900 wide and LargeChange 10, Maximum is 1589 and the reachable limit is 1580 = 2480
			' - 900.
			HScroll.Maximum = Pict.Image.Width - Frame.Width + HScroll.LargeChange - 1
			VScroll.Maximum = Pict.Image.Height - Frame.Height + VScroll.LargeChange - 1
			' Resetting the values raises ValueChanged, which moves Pict back to 0; the next two
			' lines set the same position directly.
			HScroll.Value = 0
			VScroll.Value = 0
			Pict.Top = 0
			Pict.Left = 0
			
		End If
		
		On Error GoTo 0
		Exit Sub
' Error 438 is passed over with no message, and every other error shows a message box. In both
' cases Resume Next continues at the statement after the one that failed.
L0: 
		If Err.Number = 438 Then
			On Error GoTo 0
		Else
			MsgBox("Λάθος εκτύπωσης: " & Str(Err.Number) & " " & Err.Description, MsgBoxStyle.OkOnly, "Πρόβλημα Εκτύπωσης")
		End If
		Resume Next
	End Sub
	
	''' <summary>
	''' Escape closes the form and F10 prints. The arrow keys scroll by SmallChange and are clamped
	''' between Minimum and the highest reachable value. Left and Right are always marked handled,
	''' but Up and Down are marked handled only while KeysEnable is True, so the open list still
	''' gets them.
	''' </summary>
	Private Sub KenaEnt_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		
		Select Case KeyCode
			Case System.Windows.Forms.Keys.Escape
				eventArgs.Handled = True
				Me.Close()
			Case System.Windows.Forms.Keys.Left '<-
				eventArgs.Handled = True
				If KeysEnable Then
					' If Value is 5 and SmallChange is 10, stepping would give -5, so Value goes
					' to Minimum instead.
					If HScroll.Value > HScroll.SmallChange Then
						HScroll.Value = HScroll.Value - HScroll.SmallChange
					Else
						HScroll.Value = HScroll.Minimum
					End If
					KeyCode = 0
				End If
			Case System.Windows.Forms.Keys.Up '\Lines\
				If KeysEnable Then
					eventArgs.Handled = True
					If VScroll.Value > VScroll.SmallChange Then
						VScroll.Value = VScroll.Value - VScroll.SmallChange
					Else
						VScroll.Value = VScroll.Minimum
					End If
					KeyCode = 0
				End If
			Case System.Windows.Forms.Keys.Right '->
				eventArgs.Handled = True
				If KeysEnable Then
					' If Maximum is 1589 and LargeChange is 10, the limit is 1580; from 1575 one
					' step would reach 1585, so Value is set to 1580.
					If (HScroll.Value + HScroll.SmallChange) < (HScroll.Maximum - HScroll.LargeChange + 1) Then
						HScroll.Value = HScroll.Value + HScroll.SmallChange
					Else
						HScroll.Value = (HScroll.Maximum - HScroll.LargeChange + 1)
					End If
					KeyCode = 0
				End If
			Case System.Windows.Forms.Keys.Down '/Lines/
				If KeysEnable Then
					eventArgs.Handled = True
					If (VScroll.Value + VScroll.SmallChange) < (VScroll.Maximum - VScroll.LargeChange + 1) Then
						VScroll.Value = VScroll.Value + VScroll.SmallChange
					Else
						VScroll.Value = (VScroll.Maximum - VScroll.LargeChange + 1)
					End If
					KeyCode = 0
				End If
				
			Case System.Windows.Forms.Keys.F10
				eventArgs.Handled = True
				PrtData()
				KeyCode = 0
				
		End Select
	End Sub
	
	Private Sub KenaEnt_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Resize
		' The client area is empty when the form is minimized, and the sizes below would come out
		' negative.
		If Me.WindowState = System.Windows.Forms.FormWindowState.Minimized Then Exit Sub
		
		' Frame fills the client area below the toolbar, leaving room for VScroll on the right and
		' HScroll along the bottom.
		Frame.Top = Tools.Height + 1
		Frame.Left = 0
		Frame.Width = Me.ClientRectangle.Width - VScroll.Width - 1
		Frame.Height = Me.ClientRectangle.Height - Tools.Height - HScroll.Height - 1
		
		' The view returns to the top-left corner before the ranges are recomputed, so a Value
		' never exceeds the new range.
		HScroll.Value = 0
		VScroll.Value = 0
		Pict.Top = 0
		Pict.Left = 0
		
		HScroll.Left = 0
		HScroll.Top = Frame.Height + Tools.Height + 1
		HScroll.Width = Frame.Width
		
		VScroll.Top = Tools.Height + 1
		VScroll.Left = Frame.Width + 1
		VScroll.Height = Frame.Height
		
		' These use Pict's own size, not the image's, and follow the same reachable-value rule as
		' in EntEpil_SelectedIndexChanged.
		HScroll.Maximum = Pict.Width - Frame.Width + HScroll.LargeChange - 1
		VScroll.Maximum = Pict.Height - Frame.Height + VScroll.LargeChange - 1
	End Sub
	
	Private Sub KenaEnt_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
		' Runs on every activation. A vertical DPI above 96 shows the message and closes the form,
		' so the form is never used at a larger scaling.
		Using G As Graphics = Me.CreateGraphics
			If G.DpiY > 96 Then
				MsgBox("Απαιτούνται μικρές γραμματοσειρές. Επικοινωνήστε με τη Examplesoft.", MsgBoxStyle.OkOnly, "Πρόβλημα Εκτύπωσης")
				Me.Close()
			End If
		End Using
	End Sub
	
	''' <summary>
	''' Attached at Load to the Click of every control found. It activates the form unless the
	''' control is a Button or its name starts with "Find"; sender.Name is resolved late-bound under
	''' Option Strict Off.
	''' </summary>
	Private Sub ForAll_Click(ByVal sender As Object, ByVal e As System.EventArgs)
		Dim TheCtrl As System.Windows.Forms.Control
		TheCtrl = sender
		
		If Microsoft.VisualBasic.Left(sender.Name, 4) <> "Find" And Not TypeOf TheCtrl Is System.Windows.Forms.Button Then
			Activate()
		End If
	End Sub
	
	
	Private Sub Frm_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Click
		Activate()
	End Sub
	
	Private Sub KenaEnt_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		Dim ControlQ As New List(Of System.Windows.Forms.Control)
		
		
		
		'create queue of all CONTROLS ON THIS LEVEL
		'=====================================================
		Dim ctrl As Control = Me.GetNextControl(Me, True)
		ControlQ.Add(ctrl)
		
		'get all next controls at this level
		'=====================================================
		While ctrl IsNot Nothing
			ctrl = GetNextControl(ctrl, True)
			If ctrl IsNot Nothing Then ControlQ.Add(ctrl)
		End While
		
		'process all controls within queue
		'=====================================================
		For Each ctrl In ControlQ
			AddHandler ctrl.Click, AddressOf ForAll_Click
		Next
		
		' Position is given in twips and converted to pixels. At 96 DPI one pixel is 15 twips, so
		' 150 and 160 twips are 10 and about 11 pixels.
		Top = VB6.TwipsToPixelsY(150)
		Left = VB6.TwipsToPixelsX(160)
		
		KeysEnable = True
		
		' Hides the first toolbar button. Tools_ButtonClick still maps index 0 to printing.
		Tools.Items.Item(0).Visible = False '  Button prwtos kai fysika thelei
        LoadPrtImages(Me, 0, ImgLst, Tools)
		FixColors(Me)
		CountCtrls(Me, FldCnt)
        ' At 96 DPI a screen 12000 twips wide is 800 pixels wide, and it gets a 9800 x 7300-twip
        ' window, about 653 x 487 pixels. Any other width gets 15000 x 12000 twips, which is 1000
        ' x 800 pixels.
        If VB6.PixelsToTwipsX(Screen.PrimaryScreen.Bounds.Width) = 12000 Then
            Me.Width = VB6.TwipsToPixelsX(9800)
            Me.Height = VB6.TwipsToPixelsY(7300)
        Else
            Me.Width = VB6.TwipsToPixelsX(15000)
            Me.Height = VB6.TwipsToPixelsY(12000)
        End If

        Pict.Focus()
	End Sub
	
	''' <summary>
	''' Builds a new PrintDocument each time. StandardPrintController prints without the
	''' page-progress dialog. If the default printer settings are not valid, no dialog is shown and
	''' the document is only disposed.
	''' </summary>
	Private Sub PrtData()
		On Error GoTo L0
		
		PrtDlg.Document = New System.Drawing.Printing.PrintDocument
		PrtDlg.Document.PrintController = New System.Drawing.Printing.StandardPrintController
		
		If PrtDlg.Document.PrinterSettings.IsValid = True Then
			
			' Selection and page ranges are turned off, so the dialog offers only whole-document
			' printing.
			PrtDlg.AllowSelection = False
			PrtDlg.AllowSomePages = False
			PrtDlg.Document.PrinterSettings.FromPage = 0
			PrtDlg.Document.PrinterSettings.ToPage = 0
			PrtDlg.Document.DocumentName = "Εντυπα"
			If PrtDlg.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
				
				' Zero margins are set after the dialog so that they apply to the job actually
				' printed; PrintPage draws from the page origin in any case.
				PrtDlg.Document.DefaultPageSettings.Margins.Left = 0
				PrtDlg.Document.DefaultPageSettings.Margins.Right = 0
				PrtDlg.Document.DefaultPageSettings.Margins.Top = 0
				PrtDlg.Document.DefaultPageSettings.Margins.Bottom = 0
				PrtDlg.Document.DefaultPageSettings.Landscape = False
				' Only these seven list entries print in landscape; all others print in portrait.
				If EntEpil.SelectedIndex = 8 Or EntEpil.SelectedIndex = 9 Or EntEpil.SelectedIndex = 12 Or EntEpil.SelectedIndex = 13 Or EntEpil.SelectedIndex = 17 Or EntEpil.SelectedIndex = 30 Or EntEpil.SelectedIndex = 31 Then
                    PrtDlg.Document.DefaultPageSettings.Landscape = True
                End If

                ' The handler is added just for this Print call and removed afterwards. The
                ' removal matches the handler because delegates to the same method on the same
                ' instance compare equal.
                AddHandler PrtDlg.Document.PrintPage, New System.Drawing.Printing.PrintPageEventHandler(AddressOf PrintPage)
                PrtDlg.Document.Print()
                RemoveHandler PrtDlg.Document.PrintPage, New System.Drawing.Printing.PrintPageEventHandler(AddressOf PrintPage)
            Else
                MsgBox("Λάθος εκτύπωσης: Η ενέργεια ακυρώθηκε.", MsgBoxStyle.OkOnly, "Πρόβλημα Εκτύπωσης")
            End If
		End If
		' Every path ends at Eoo, which disposes the document. An error other than 438 skips the
		' rest of the print and shows a message.
		GoTo Eoo
L0: 
		If Err.Number = 438 Then
			Resume Next
		End If
		MsgBox("Λάθος εκτύπωσης: " & Str(Err.Number) & " " & Err.Description, MsgBoxStyle.OkOnly, "Πρόβλημα Εκτύπωσης")
Eoo: 
		PrtDlg.Document.Dispose()
		
		On Error GoTo 0
	End Sub
	
	''' <summary>
	''' Draws the whole current image at the page origin, stretched to the printable area's width
	''' and height; its proportions are not kept. The Single sizes from PrintableArea are converted
	''' to Integer for the Rectangle.
	''' </summary>
	Private Sub PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        e.Graphics.DrawImage(Pict.Image, New Rectangle(0, 0, PrtDlg.Document.DefaultPageSettings.PrintableArea.Width, PrtDlg.Document.DefaultPageSettings.PrintableArea.Height))
        e.HasMorePages = False 'αν είναι ασπρη η σελιδα δεν θα τυπωθει γιατι υπάρχει μονο εγγραφή
		
	End Sub
	
	Private Sub Tools_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button3.Click, Button2.Click, Button1.Click
		Dim Button As System.Windows.Forms.ToolStripButton = eventSender
		' The action is chosen by the button's position on the toolbar, not by its name: positions
		' 0 and 1 both print and position 2 closes the form.
		Select Case Button.Owner.Items.IndexOf(Button)
			Case 0
				PrtData()
			Case 1
				PrtData()
			Case 2
				Me.Close()
		End Select
	End Sub
	
	Private Sub Exodos()
		Me.Close()
	End Sub
	
	''' <summary>
	''' Programmatic changes from the keys, the wheel and the resets raise only ValueChanged, and
	''' this handler moves Pict opposite to the scroll value.
	''' </summary>
	Private Sub VScroll_ValueChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles VScroll.ValueChanged
		Pict.Top = VScroll.Value * -1
		Pict.Focus()
	End Sub
	
	Private Sub HScroll_ValueChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles HScroll.ValueChanged
		Pict.Left = HScroll.Value * -1
		Pict.Focus()
	End Sub
	
	''' <summary>
	''' Scroll fires while the thumb is being dragged, before Value is committed, so NewValue lets
	''' the image follow the thumb. Focus then returns to Pict, as it does in the ValueChanged
	''' handlers.
	''' </summary>
	Private Sub VScroll_Scroll(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.ScrollEventArgs) Handles VScroll.Scroll
		Pict.Top = eventArgs.NewValue * -1
		Pict.Focus()
	End Sub
	
	
	Private Sub HScroll_Scroll(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.ScrollEventArgs) Handles HScroll.Scroll
		Pict.Left = eventArgs.NewValue * -1
		Pict.Focus()
	End Sub
	
End Class
