' Shows one record of a joined query at a time as rich text in Rkeim, lets the user step backward
' and forward through the records, and prints the displayed text. On its first activation the form
' builds the SQL from the code fields on KeimPrt and opens a static recordset on MisCon. FindOne
' is the only place that renders a record: it loads RTF from KeimDt.KeimRtf into the box and then
' calls FixKeim with the recordset. ErgCnt must change with every cursor move because it indexes
' the mask ScrStr, where a "1" marks a record to show. The fields r and t carry print progress
' between PrintPage calls.
Option Strict Off
Option Explicit On
Imports ADODB
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Public Class KeimScr
	Inherits System.Windows.Forms.Form
	''' <summary>
	''' Its open state also marks that the query has already run, which the Activated handler
	''' checks.
	''' </summary>
	Dim RstRslt As New ADODB.Recordset
	''' <summary>
	''' This is the 1-based position of the current record in query order, and it is used to index
	''' ScrStr.
	''' </summary>
	Dim ErgCnt As Integer
	Dim Keimeno As String
	Dim PrtFont As Font

    Private Sub KeimScr_Activated(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Me.Activated

        Dim Komvoi(2) As String
        Dim Komvoi1(2) As String
		Dim StrFil As String
		
		' Activated fires every time the form regains focus. An open recordset means the
		' query has already run for this form.
		If RstRslt.State = ADODB.ObjectStateEnum.adStateOpen Then Exit Sub

		' In the SQL below, index 0 is the lower bound, index 1 the upper bound and index 2 a Like
		' pattern, with FixOria applied to all three first.
		Komvoi(0) = KeimPrt.Ecode(0).Text
		Komvoi(1) = KeimPrt.Ecode(1).Text
		Komvoi(2) = KeimPrt.Ecode(2).Text
		LbEktyp.FixOria(Komvoi(0), Komvoi(1), Komvoi(2), 10)

		Komvoi1(0) = KeimPrt.Ccode(0).Text
		Komvoi1(1) = KeimPrt.Ccode(1).Text
		Komvoi1(2) = KeimPrt.Ccode(2).Text
		LbEktyp.FixOria(Komvoi1(0), Komvoi1(1), Komvoi1(2), 10)

        StrFil = "Select Ergaz.*,Yafm,Ydoy,Tepon,Todos,Tafm,Iepon,Imemo,Cepon,Codos,Cpolh,Ctk,Ceidcomp,Camt,Cthlef,Cafmtayf,CypokIka,Cdoy,Yepon,Yonoma,Ypateras,Yodos,Ypolh,Ytayf,Ythlef" & " From Ergaz Inner Join Company On Ergaz.Ccode=Company.Ccode" & " Where Ergaz.EypalOrom<=2 "
		' And binds tighter than Or, so the ten-asterisk check applies only to the pattern. A
		' non-empty bound by itself is enough to add the range filter.
		If Komvoi1(0) <> "" Or Komvoi1(1) <> "" Or Komvoi1(2) <> "" And Komvoi1(2) <> New String("*", 10) Then
			' Single quotes are doubled so that a typed value stays inside its SQL literal.
			StrFil = StrFil & "And Ergaz.Ccode>='" & Replace(Trim(Komvoi1(0)), "'", "''") & "' And Ergaz.Ccode<='" & Replace(Trim(Komvoi1(1)), "'", "''") & "'"
			If Komvoi1(2) <> "" And Komvoi1(2) <> New String("*", 10) Then StrFil = StrFil & " And Ergaz.Ccode Like '" & Replace(Trim(Komvoi1(2)), "'", "''") & "'"
			' This test is nested, so employee-code conditions are added only when the
			' company-code filter is added.
			If Komvoi(0) <> "" Or Komvoi(1) <> "" Or Komvoi(2) <> "" And Komvoi(2) <> New String("*", 10) Then
				StrFil = StrFil & " And Ergaz.Ecode>='" & Replace(Trim(Komvoi(0)), "'", "''") & "' And Ergaz.Ecode<='" & Replace(Trim(Komvoi(1)), "'", "''") & "'"
				If Komvoi(2) <> "" And Komvoi(2) <> New String("*", 10) Then StrFil = StrFil & " And Ergaz.Ecode Like '" & Replace(Trim(Komvoi(2)), "'", "''") & "'"
			End If
		End If
		' The company-then-Eepon order fixes record positions, and ScrStr characters are matched
		' against those positions.
		StrFil = StrFil & " Order By Ergaz.Ccode,Ergaz.Eepon"
		' A static, read-only cursor supplies RecordCount and allows MovePrevious.
		RstRslt.Open(StrFil, MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
		' With no rows, the box stays untouched and ErgCnt stays 0.
		If RstRslt.RecordCount > 0 Then
			RstRslt.MoveFirst()
			ErgCnt = 1
			FindOne(True)
		End If
	End Sub

    'If key is pressed, this is received through the form where the key event originated, so the user can press Escape and the dialog box to be closed
    Private Sub KeimScr_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        ' Asc 27 is Escape.
        If KeyAscii = 27 Then Me.Close()
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then eventArgs.Handled = True
    End Sub

	Private Sub ForAll_Click(ByVal sender As Object, ByVal e As EventArgs)
		Dim ctl As Control
		ctl = sender
		' A click on any control that is neither a button nor named starting with "Find" activates
		' the form.
		If Strings.Left(sender.Name, 4) <> "Find" And Not TypeOf sender Is Button Then Me.Activate()
	End Sub

	Private Sub Frm_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Click
		Me.Activate()
	End Sub

    Private Sub KeimScr_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Load
        Dim sControls As New List(Of Control)
        ' GetNextControl walks the tab order through nested containers, so child controls also get
        ' the click handler.
        Dim ctl As Control = Me.GetNextControl(Me, True)
        sControls.Add(ctl)
        Do While Not ctl Is Nothing
            ctl = Me.GetNextControl(ctl, True)
            If Not ctl Is Nothing Then
                sControls.Add(ctl)
            End If
        Loop
        For Each sctl As Control In sControls
            AddHandler sctl.Click, AddressOf Me.ForAll_Click
        Next
        'Position the form
        Me.Top = VB6.TwipsToPixelsY(450)
        Me.Left = VB6.TwipsToPixelsX(550)
        'Make changes into the form color
        FixColors(Me)
	End Sub

    Private Sub KeimScr_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        RstRslt.Close()
        RstRslt = Nothing
    End Sub

    'Toolbar buttons
    Private Sub Tools_ButtonClick(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Button4.Click, Button3.Click, Button2.Click, Button1.Click

        Dim Btn As ToolStripItem
        Btn = eventSender
        Keimeno = Rkeim.Text
        PrtFont = New Font("Courier New", 9.75)
        ComDlgPrint.Document = New Printing.PrintDocument
        ComDlgPrint.Document.PrintController = New Printing.StandardPrintController

        'Temporary error handling
        On Error GoTo PrintError

        'Choose which button pressed
        Select Case Btn.Owner.Items.IndexOf(Btn)
            ' The clicked item's index within its toolstrip picks the action, so reordering the
            ' items changes what each one does.
            Case 0 'Print
                'Set up a print job
                If ComDlgPrint.ShowDialog() = Windows.Forms.DialogResult.Cancel Then
                    MsgBox("Η ενέργεια ακυρώθηκε.", MsgBoxStyle.OkOnly, "Πρόβλημα Εκτύπωσης")
                    Exit Sub
                End If
                'Add the handler to do the printing
                AddHandler Me.ComDlgPrint.Document.PrintPage, AddressOf PrintPage
                Me.ComDlgPrint.Document.Print()
                'Remove the handler
                RemoveHandler Me.ComDlgPrint.Document.PrintPage, AddressOf PrintPage

            Case 1 'Prev
                RstRslt.MovePrevious()
                ErgCnt = ErgCnt - 1
                ' Stepping back past the first record clamps to the first record and resets the
                ' counter to 1.
                If RstRslt.BOF Then
                    RstRslt.MoveFirst()
                    ErgCnt = 1
                End If
                FindOne(False)

            Case 2 'Next
                RstRslt.MoveNext()
                ErgCnt = ErgCnt + 1
                If RstRslt.EOF Then
                    RstRslt.MoveLast()
                    ' The counter is set to the mask length, which is taken as the last record's
                    ' position.
                    ErgCnt = Len(ScrStr)
                End If
                FindOne(True)

            Case 3 'Exit
                Me.Close()
        End Select
        Exit Sub
' Errors from any branch after On Error land here and are shown in a message box.
PrintError:
        MsgBox(Err.Description, MsgBoxStyle.OkOnly, "Σφάλμα")
        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' t is the next line to print in no-wrap mode, and r is the next character offset in wrap
    ''' mode. Both reset to 0 after the last page so a later print starts at the top.
    ''' </summary>
    Private r, t As Integer
    'Print
    Private Sub PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)

        Dim prtAppearence As Font
        prtAppearence = Rkeim.Font
        Dim PaperHgt As Integer
        Dim PaperWdt As Integer
        Dim PageLft As Integer
        Dim PageTop As Integer
        Dim LinHgt As Integer
        Dim TextFit As Integer
        Dim PrintRect As Rectangle
        Dim PrintFormat As Drawing.StringFormat
        Dim charsFitted As Integer
        Dim linesFilled As Integer

        With ComDlgPrint.Document.DefaultPageSettings()
            PaperHgt = .PaperSize.Height - .Margins.Top - .Margins.Bottom

            PaperWdt = .PaperSize.Width - .Margins.Left - .Margins.Right

            PageLft = ComDlgPrint.Document.DefaultPageSettings.Margins.Left
            PageTop = ComDlgPrint.Document.DefaultPageSettings.Margins.Top
        End With

        LinHgt = prtAppearence.Height
        TextFit = CInt(Math.Floor(PaperHgt / LinHgt))
        PrintRect = New Rectangle(PageLft, PageTop, PaperWdt, PaperHgt)

        If Rkeim.WordWrap = False Then
            PrintFormat = New Drawing.StringFormat(Drawing.StringFormatFlags.NoWrap)
            ' Lines too long for the width are cut at a word and end with an ellipsis instead of
            ' wrapping.
            PrintFormat.Trimming = StringTrimming.EllipsisWord
            Dim i As Integer
            For i = t To CInt(Math.Min(t + TextFit - 1, Rkeim.Lines.Length - 1))
                'Draw each line of the file for it to fit into the page
                e.Graphics.DrawString(Rkeim.Lines(i), prtAppearence,
                System.Drawing.Brushes.Black,
                New RectangleF(PageLft, PageTop + prtAppearence.Height * (i - t),
                PaperWdt, prtAppearence.Height), PrintFormat)
            Next i

            t += TextFit
            ' In the 130-line example, t reaches 180 after the third page, so printing stops.
            If t < Rkeim.Lines.Length Then
                'There is more text
                e.HasMorePages = True
            Else
                'We have reached the end of the file and there is no more text
                e.HasMorePages = False
                t = 0
            End If
        Else
            ' LineLimit lays out only lines that fit completely, so charsFitted never counts a
            ' partly visible last line.
            PrintFormat = New Drawing.StringFormat(Drawing.StringFormatFlags.LineLimit)
            ' Mid is 1-based, so r + 1 starts at the same character as Substring(r) below.
            e.Graphics.MeasureString(Mid(Rkeim.Text, r + 1), prtAppearence,
            New SizeF(PaperWdt, PaperHgt), PrintFormat, charsFitted, linesFilled)
            e.Graphics.DrawString(Rkeim.Text.Substring(r, charsFitted), prtAppearence,
            Brushes.Black, PrintRect, PrintFormat)
            ' Advancing by charsFitted starts the next page exactly where this one stopped.
            r += charsFitted
            If r < Rkeim.Text.Length Then
                'More text to print
                e.HasMorePages = True
            Else
                'End of text file reached
                e.HasMorePages = False
                r = 0
            End If
        End If
    End Sub

    ''' <summary>
    ''' NextOne sets the search direction when the current record is not marked in ScrStr.
    ''' </summary>
    Private Sub FindOne(ByVal NextOne As Boolean)
        
		Do
			' An empty mask shows every record. Otherwise only records whose ErgCnt-th character
			' is "1" are shown.
			If ScrStr = "" Or (Mid(ScrStr, ErgCnt, 1) = "1" And ScrStr <> "") Then
				Rkeim.Rtf = KeimDt.KeimRtf(KeimDt.Rkeim)
				FixKeim(RstRslt, Rkeim)
				Exit Do
			Else
				If NextOne = True Then
					' Each skipped record moves the cursor and the counter together. The loop
					' stops at BOF or EOF without a match, and the box then keeps its previous
					' text.
					RstRslt.MoveNext()
					ErgCnt = ErgCnt + 1
				Else
					RstRslt.MovePrevious()
					ErgCnt = ErgCnt - 1
				End If
			End If
		Loop Until RstRslt.BOF Or RstRslt.EOF
	End Sub
End Class
