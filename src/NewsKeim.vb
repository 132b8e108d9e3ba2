' Shows one news item and logs that it was read. On load, it fetches the title and RTF body of the
' record whose key is in Norneto.News.Recno. It then appends a row to ReadingTracing, numbered one
' past the current maximum. The rich text box opens blue underlined text starting with "http" in
' InterLinks. Printing runs page by page through PrintPage, which keeps its position in the shared
' field y. Saving writes the plain text to FlExtName, the path set during load.
Option Strict Off
Option Explicit On
Imports System.Runtime.InteropServices
Imports Microsoft.Win32
Imports VB = Microsoft.VisualBasic
Imports ADODB
Imports System.Drawing.Printing
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Public Class NewsKeim 
    Inherits System.Windows.Forms.Form

    Private m_nFirstCharOnPage As Integer
    Private Sub ExitBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ExitBut.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Attached in Load to every control found in tab order. It activates the form only when the
    ''' sender is not a Button and its Name does not start with "Find"; Name is resolved late
    ''' because Option Strict is off.
    ''' </summary>
    Private Sub ForAll_Click(sender As Object, e As EventArgs)
        If VB.Left(sender.Name, 4) <> "Find" And Not TypeOf sender Is Button Then
            Me.Activate()
        End If
    End Sub

    Private Sub Frm_Click(sender As Object, e As EventArgs) Handles MyBase.Click
        Activate()
    End Sub


	Private Sub NewsKeim_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		Dim DbLangue As New ADODB.Connection
		Dim Rst As New ADODB.Recordset
		Dim Cmd As ADODB.Command
		Dim St As String
		Dim i, l, Amm As Integer
        Dim ctrlList As Generic.List(Of Control) = New Generic.List(Of Control)
        Dim ctrl As Control

        Me.Width = 1300
        ' GetNextControl with forward=True walks the whole tab order, nested children included,
        ' and returns Nothing after the last control, which ends the loop.
        ctrl = Me.GetNextControl(Me, True)
        ctrlList.Add(ctrl)
        While ctrl IsNot Nothing
            ctrl = Me.GetNextControl(ctrl, True)
            If (ctrl IsNot Nothing) Then
                ctrlList.Add(ctrl)
            End If
        End While
        For Each ctrl In ctrlList
            AddHandler ctrl.Click, AddressOf ForAll_Click
        Next

        ' Centres the form in the MainClWid by MainClHei area. For example, a height of 700 and a
        ' form height of 500 give Top = 100; odd results are rounded when the Double is assigned
        ' to the Integer property.
        Me.Top = (MainClHei - Me.Height) / 2
        Me.Left = (MainClWid - Me.Width) / 2
        DbLangue.CursorLocation = ADODB.CursorLocationEnum.adUseClient
        DbLangue.ConnectionTimeout = 15
        DbLangue.ConnectionString = System.Configuration.ConfigurationManager.ConnectionStrings("Fabrikam_Sa").ConnectionString
        DbLangue.Open()
        ' The connection is opened before Try, so the Finally only runs once Open has succeeded;
        ' it then closes the recordset if it is still open, and the connection.
        Try
        Cmd = New ADODB.Command
        Cmd.ActiveConnection = DbLangue
        Cmd.CommandType = ADODB.CommandTypeEnum.adCmdText
        Cmd.CommandText = "Select Title,Text From Anews Where Record=?"
        ' The single ? placeholder is bound positionally to the trimmed record key text.
        Cmd.Parameters.Append(Cmd.CreateParameter("Record", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, 4000, Trim(Norneto.News.Recno.Text)))
        Rst.Open(Cmd, , ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
        ' The client-side cursor set above makes RecordCount the real row count rather than -1.
        If Rst.RecordCount > 0 Then
            ' The save path comes from the trimmed title, e.g. a title "Tax " gives <app
            ' folder>\News\Tax.Txt; SaveBut writes to this path.
            FlExtName = My.Application.Info.DirectoryPath & "\News\" & Trim(Rst.Fields(0).Value) & ".Txt"
            ThemLbl.Text = ThemLbl.Text & Rst.Fields(0).Value
            St = Rst.Fields(1).Value
            Amm = Len(St)
            ' Each Chr(180) is replaced in place by an apostrophe before the RTF is loaded; the
            ' Mid statement keeps the string length unchanged, so Amm stays valid.
            For i = 1 To Amm
                If Mid(St, i, 1) = Chr(180) Then
                    Mid(St, i, 1) = "'"
                End If
            Next
            NewsTxt.Rtf = St
        End If
        Rst.Close()
        ' The next record number defaults to 1 when the table is empty or Max returns NULL;
        ' otherwise it is Max+1, e.g. 41 gives 42.
        l = 1
        ' Sets the session date order to day-month-year so the dd/MM/yyyy text bound below is read
        ' day first by any conversion on the server.
        DbLangue.Execute("Set Dateformat dmy", , ADODB.CommandTypeEnum.adCmdText)
        Rst.Open("Select Max(RecordNum) From ReadingTracing", DbLangue, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
        If Rst.RecordCount > 0 Then
            If Not IsDBNull(Rst.Fields(0).Value) Then
                l = (Rst.Fields(0).Value + 1)
            End If
        End If
        Rst.Close()
        Cmd = New ADODB.Command
        Cmd.ActiveConnection = DbLangue
        Cmd.CommandType = ADODB.CommandTypeEnum.adCmdText
        ' ProgramUser is a literal '0'; the six ? are filled in the order the parameters are
        ' appended, so that order must match the column list.
        Cmd.CommandText = "Insert Into ReadingTracing (RecordNum,DateOfRead,TimeOfRead,Program,SerialNum,ProgramUser,ReadArt) " & "Values (?,?,?,?,?,'0',?)"
        Cmd.Parameters.Append(Cmd.CreateParameter("RecordNum", ADODB.DataTypeEnum.adInteger, ADODB.ParameterDirectionEnum.adParamInput, , l))
        Cmd.Parameters.Append(Cmd.CreateParameter("DateOfRead", ADODB.DataTypeEnum.adVarChar, ADODB.ParameterDirectionEnum.adParamInput, 10, Format(Now, "dd/MM/yyyy")))
        Cmd.Parameters.Append(Cmd.CreateParameter("TimeOfRead", ADODB.DataTypeEnum.adVarChar, ADODB.ParameterDirectionEnum.adParamInput, 8, Format(Now, "HH:mm:ss")))
        Cmd.Parameters.Append(Cmd.CreateParameter("Program", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, 4000, "Ergasia " & Appl.PrgVer))
        Cmd.Parameters.Append(Cmd.CreateParameter("SerialNum", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, 4000, VB.Right(Appl.SerialNo, 5)))
        ' Mid from position 6 drops the label's first five characters, e.g. "ABCDEHello" yields
        ' "Hello"; the entry ends with a trailing space.
        Cmd.Parameters.Append(Cmd.CreateParameter("ReadArt", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, 4000, "Θεματα " & Norneto.News.Recno.Text & " " & Trim(Mid(ThemLbl.Text, 6, Len(ThemLbl.Text) - 5)) & " "))
        Cmd.Execute()
        Cmd = Nothing
        Finally
            If Rst.State <> ADODB.ObjectStateEnum.adStateClosed Then Rst.Close()
            DbLangue.Close()
        End Try
        Rst = Nothing
        DbLangue = Nothing
	End Sub
	
	
	''' <summary>
	''' Escape and F10 call the button handlers directly; Handled stops further processing of the
	''' key.
	''' </summary>
	Private Sub NewsKeim_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Select Case eventArgs.KeyCode
            Case System.Windows.Forms.Keys.Escape
                eventArgs.Handled = True
                ExitBut_Click(ExitBut, New System.EventArgs())
            Case System.Windows.Forms.Keys.F10
                eventArgs.Handled = True
                PrtBut_Click(PrtBut, New System.EventArgs())
        End Select
	End Sub
	
	
	''' <summary>
	''' The layout is computed in twips and converted to pixels: a 45-twip margin, and 135 twips
	''' (three margins) between the label, text and buttons. Height is set only when positive, so
	''' shrinking the form never assigns a negative height.
	''' </summary>
	Private Sub NewsKeim_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Resize
		NewsTxt.Left = VB6.TwipsToPixelsX(45)
		NewsTxt.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(ThemLbl.Height) + 45)
		NewsTxt.Width = VB6.TwipsToPixelsX(VB6.PixelsToTwipsX(Me.ClientRectangle.Width) - 45)
		If VB6.PixelsToTwipsY(Me.ClientRectangle.Height) - VB6.PixelsToTwipsY(ThemLbl.Height) - VB6.PixelsToTwipsY(PrtBut.Height) - 135 > 0 Then
			NewsTxt.Height = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Me.ClientRectangle.Height) - VB6.PixelsToTwipsY(ThemLbl.Height) - VB6.PixelsToTwipsY(PrtBut.Height) - 135)
		End If
		PrtBut.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Me.ClientRectangle.Height) - VB6.PixelsToTwipsY(PrtBut.Height) - 45)
		SaveBut.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Me.ClientRectangle.Height) - VB6.PixelsToTwipsY(SaveBut.Height) - 45)
		ExitBut.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Me.ClientRectangle.Height) - VB6.PixelsToTwipsY(ExitBut.Height) - 45)
	End Sub
	
	
	''' <summary>
	''' Runs only when the click lands in blue underlined text. The caret is moved backward and then
	''' forward until it reaches non-underlined text, giving the link bounds p1 and p2. The check
	''' SelectionStart = j skips positions the control did not accept.
	''' </summary>
	Private Sub NewsTxt_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles NewsTxt.Click
		If ColorTranslator.ToOle(NewsTxt.SelectionColor) = ColorTranslator.ToOle(Color.Blue) And NewsTxt.SelectionFont.Underline Then
			Dim i, j As Integer
			Dim p1, p2 As Integer
			i = NewsTxt.SelectionStart
			For j = i To 1 Step -1
				NewsTxt.SelectionStart = j
				If NewsTxt.SelectionStart = j Then
					If NewsTxt.SelectionFont.Underline = False Then
						Exit For
					End If
				End If
			Next 
			p1 = NewsTxt.SelectionStart
			
			For j = (NewsTxt.SelectionStart + 1) To Len(NewsTxt.Text)
				NewsTxt.SelectionStart = j
				If NewsTxt.SelectionStart = j Then
					If NewsTxt.SelectionFont.Underline = False Then
						Exit For
					End If
				End If
			Next 
			p2 = NewsTxt.SelectionStart - 1
			
			NewsTxt.SelectionStart = p1
			NewsTxt.SelectionLength = p2 - p1
			InterUrl = NewsTxt.SelectedText
			
			' Moving the caret to 1 with zero length removes the highlight left by the scan before
			' InterLinks is shown.
			NewsTxt.SelectionStart = 1
			NewsTxt.SelectionLength = 0
			If UCase(VB.Left(InterUrl, 4)) = "HTTP" Then
				InterLinks.MdiParent = Main
				InterLinks.Show()
			End If
		End If
		
	End Sub
	
    ''' <summary>
    ''' A fresh PrintDocument is made each time; StandardPrintController prints without the progress
    ''' dialog. PrintPage is attached only for this Print call, so repeated prints never stack
    ''' handlers.
    ''' </summary>
    Private Sub PrtBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles PrtBut.Click
        On Error GoTo PrtBut_Err
        If VB.Trim(NewsTxt.Text) = "" Then
            Exit Sub
        End If
        ComDlgPrint.Document = New PrintDocument
        ComDlgPrint.Document.PrintController = New System.Drawing.Printing.StandardPrintController
        Dim result As DialogResult = ComDlgPrint.ShowDialog

        If result = DialogResult.OK Then
            AddHandler ComDlgPrint.Document.PrintPage, AddressOf Me.PrintPage
            ComDlgPrint.Document.Print()
            RemoveHandler ComDlgPrint.Document.PrintPage, AddressOf Me.PrintPage
        Else
            MsgBox("Λάθος εκτύπωσης: Η ενέργεια ακυρώθηκε.",, "Πρόβλημα Εκτύπωσης")
        End If
        On Error GoTo 0
        Exit Sub

' Resetting y makes the next print start from the first character after a failure.
PrtBut_Err:
        ' Any error stops printing and is shown to the user.
        y = 0
        MsgBox("Λάθος εκτύπωσης: " & Err.Description,, "Πρόβλημα Εκτύπωσης")
    End Sub


    ''' <summary>
    ''' Character offset into NewsTxt.Text where the next printed page begins; it carries over
    ''' between PrintPage calls of one job.
    ''' </summary>
    Private y As Integer


    ''' <summary>
    ''' Fills the page rectangle with as much remaining text as fits in whole lines, then advances
    ''' y. For example, with 5000 characters and 2100 fitting per page, y goes 2100, 4200, 5000, and
    ''' the third call ends the job and resets y.
    ''' </summary>
    Private Sub PrintPage(sender As Object, e As System.Drawing.Printing.PrintPageEventArgs)
        Dim f As Font = NewsTxt.Font
        Dim ss As Printing.PageSettings
        Dim s, w, x, rechPrime, rechDernier, lignesRemplies As Integer
        ss = ComDlgPrint.Document.DefaultPageSettings
        ' The printable height and width are the paper size minus the margins, in hundredths of an
        ' inch; landscape swaps them.
        s = ss.PaperSize.Height - ss.Margins.Top - ss.Margins.Bottom
        w = ss.PaperSize.Width - ss.Margins.Left - ss.Margins.Right

        x = ComDlgPrint.Document.DefaultPageSettings.Margins.Left
        rechPrime = ComDlgPrint.Document.DefaultPageSettings.Margins.Top


        ss = Nothing

        Dim linesPerPage As Integer = CInt(Math.Round(s / f.Height))

        Dim rectPortrait As New Rectangle(x, rechPrime, w, s)
        Dim rectLandscape As New Rectangle(x, rechPrime, s, w)

        Dim crayon As New StringFormat(StringFormatFlags.LineLimit)


        Dim PageRect As Rectangle = If(ComDlgPrint.Document.DefaultPageSettings.Landscape, rectLandscape, rectPortrait)
        ' LineLimit makes rechDernier count only characters on fully visible lines; Mid(..., y+1)
        ' is the 1-based form of Substring(y).
        e.Graphics.MeasureString(Mid(NewsTxt.Text, y + 1), f, PageRect.Size, crayon, rechDernier, lignesRemplies)
        e.Graphics.DrawString(NewsTxt.Text.Substring(y, rechDernier), f, Brushes.Black, PageRect, crayon)

        y += rechDernier

        If y < NewsTxt.Text.Length Then
            e.HasMorePages = True
        Else
            e.HasMorePages = False
            y = 0
        End If
    End Sub

	''' <summary>
	''' Creates the News folder when it is missing. Only when GetFile returns True does it write the
	''' plain text, not the RTF, using code page 1253.
	''' </summary>
	Private Sub SaveBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SaveBut.Click
        If VB.Trim(NewsTxt.Text) = "" Then
            Exit Sub
        End If
        If Dir((My.Application.Info.DirectoryPath & "\News"), FileAttribute.Directory) = "" Then
            MkDir((My.Application.Info.DirectoryPath & "\News"))
        End If

        If GetFile("", "") Then 'save file
            IO.File.WriteAllText(FlExtName, NewsTxt.Text, System.Text.Encoding.GetEncoding(1253))
        Else
            Exit Sub
        End If
    End Sub
End Class
