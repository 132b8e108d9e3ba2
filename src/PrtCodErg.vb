' Prints a list of the current company's employees, each with a five-digit code computed from
' their Eafm and Eamk fields. On load the form positions itself, sets up its toolbar and colours,
' and shows the company in Ccode and Cepon. F10 or either of the first two toolbar buttons runs
' PrtData. PrtData reads a shared recordset, writes one fixed-width line per employee to an
' Lbprint child window, and then adds titles and starts paging. Escape or the third button
' releases the recordset and closes the form.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility
Imports System.Windows.Forms
Imports ADODB
Public Class PrtCodErg
	Inherits System.Windows.Forms.Form
	
	Dim RstRslt As New ADODB.Recordset
	
	Dim Keypr As Short
	
    Private Sub Exodos()

        RstRslt = Nothing
        Me.Close()
    End Sub
	
	
    Private Sub PrtCodErg_Activated(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles MyBase.Activated
		If Me.WindowState = FormWindowState.Minimized Then
		End If
	End Sub
	
	
	
    ''' <summary>
    ''' Shared Click handler that Load attaches to every control. Clicking any control except a
    ''' button or one whose name starts with "Find" re-activates the form.
    ''' </summary>
    Private Sub ForAll_Click(ByVal sender As Object, ByVal e As EventArgs)
        'ότι γίνει click σε ενα frame ή text που είναι ανοιχτό περνάει στο background του παραθύρου
        'για να μπορεί να το κάνει drag
        If VB.Left(sender.Name, 4) <> "Find" And Not (TypeOf sender Is Button) Then Me.Activate()

    End Sub
    Private Sub Frm_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Click
        Me.Activate()

    End Sub
	
    Private Sub PrtCodErg_Load(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles MyBase.Load
        Dim c As Control
        Dim controllist As New List(Of Control)

        ' Walks the controls in tab order, following container children, to collect every control
        ' for the shared Click handler.
        c = Me.GetNextControl(Me, True)
        controllist.Add(c)
        Do Until c Is Nothing
            c = Me.GetNextControl(c, True)
            If Not c Is Nothing Then controllist.Add(c)
        Loop
        For Each t As Control In controllist
            AddHandler t.Click, AddressOf ForAll_Click
        Next
        Me.Top = VB6.TwipsToPixelsY(150)
        Me.Left = VB6.TwipsToPixelsX(160)

        Keypr = 0
        ' Hides the second toolbar item; its click index 1 would run the same PrtData as index 0.
        Tools.Items(1).Visible = False

        FixColors(Me)
        LoadPrtImages(Me, 0, ImgLst, Tools)

        '-- init screen
        Ccode.AutoSize = False
        Ccode.Height = 18
        Ccode.Text = Scomp
        LoadFrmComp(Me, Ccode.Text, Cepon.Text)


    End Sub
	
	Private Sub PrtCodErg_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		' Dividing KeyData by &H10000 keeps only the modifier bits, so 0 means no Shift, Ctrl or
		' Alt is held.
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		Select Case Shift
			Case 0 '--- no shift
				Select Case KeyCode
					Case System.Windows.Forms.Keys.Escape '--- Εξοδος
						eventArgs.Handled = True
						Exodos()
					Case System.Windows.Forms.Keys.F10 '--- Εκτύπωση
						eventArgs.Handled = True
						PrtData()
						' After printing, Keypr is stored as 0 instead of F10.
						KeyCode = 0
				End Select
		End Select
		Keypr = KeyCode
	End Sub
	
	
	Private Sub Tools_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button3.Click, Button2.Click, Button1.Click
		Dim Button As System.Windows.Forms.ToolStripItem = eventSender
		' Chooses the action by the button's position in its owner's items, not by which handler
		' fired.
		Select Case Button.Owner.Items.IndexOf(Button)
			Case 0, 1 '--- Προεπισκόπιση - Εκτύπωση
				PrtData()
			Case 2 '-- exit
				Exodos()
				
		End Select
	End Sub
	
	Private Sub PrtData()
		Dim gram As String
		Dim TMcod As String
		Dim ktmp As Short
		Dim krips As Byte
		Dim PrnLine As New Lbprint
		
        ' Selects employees of company Scomp that have an ErgDates row whose Dapol is blank or
        ' whose first six characters are at or after Sdate's yyyyMM. Rows are sorted by Eepon.
        RstRslt.Open("Select Eepon,Eonoma,Eafm,Eamk,Eemail From Ergaz Inner Join ErgRest On Ergaz.Ccode=ErgRest.Ccode And Ergaz.Ecode=ErgRest.Ecode Where Ergaz.Ccode='" & Replace(Scomp, "'", "''") & "' And Exists (Select Dapol From ErgDates Where ErgDates.Ccode=Ergaz.Ccode And ErgDates.Ecode=Ergaz.Ecode And (Rtrim(Dapol)='' Or Left(Dapol,6)>='" & Format(Sdate, "yyyyMM") & "')) Order By Eepon", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
		If RstRslt.RecordCount > 0 Then
			RstRslt.MoveFirst()
            PrnLine.MdiParent = Main
            PrnLine.Show()
			PrnLine.InitTitles("", "")
			PrnLine.PutLine(Cepon.Text & New String(" ", 41 - Len(Cepon.Text)) & "1^   ", "")
			Do
				' Rows with a blank Eafm or Eamk get no line and no code.
				If Trim(RstRslt.Fields(2).Value) <> "" And Trim(RstRslt.Fields(3).Value) <> "" Then
					TMcod = ""
					ktmp = 2
					Do
						' Adds the digits at the same position in Eafm and Eamk, for positions 2
						' through 6. Val of a missing or non-digit character gives 0.
						krips = Val(Mid(((RstRslt.Fields(2).Value)), ktmp, 1)) + Val(Mid((RstRslt.Fields(3).Value), ktmp, 1))
						If krips > 9 Then
							' Reduces a two-digit sum to the sum of its digits, e.g. 7+8=15
							' becomes 1+5=6. The largest possible sum, 9+9=18, becomes 9, so each
							' position stays one digit.
							krips = Int((krips / 10)) + (krips Mod 10)
						End If
						TMcod = TMcod & krips
						ktmp = ktmp + 1
					Loop Until ktmp > 6
                    ' Pads Eepon to 31 characters, Eonoma to 16 and Eemail to 41, with the code
                    ' followed by three spaces. These widths line up with the column header set in
                    ' FixTitles.
                    gram = RstRslt.Fields(0).Value & New String(" ", 31 - Len(RstRslt.Fields(0).Value)) & RstRslt.Fields(1).Value & New String(" ", 16 - Len(RstRslt.Fields(1).Value)) & TMcod & "   " & RstRslt.Fields(4).Value & New String(" ", 41 - Len(RstRslt.Fields(4).Value))
					PrnLine.PutLine(gram & "2    ", "")
				End If
				RstRslt.MoveNext()
			Loop While Not RstRslt.EOF
			'--- set printer row
            PrnLine.FixTitles("Κωδικοί Κρυπτογράφησης Εργαζομένων", 0, False)
            PrnLine.FixTitles("Εταιρεία                                 |", 1, True, 1)
			PrnLine.FixTitles("Επώνυμο                       |Ονομα          |Κωδικός|Email                                   |", 2, True)
			PrnLine.Initprint(96, 3, 0, 0, True, True, False, "", "Example Co", "")
			PrnLine.PictPages()
		End If
		RstRslt.Close()
	End Sub
End Class
