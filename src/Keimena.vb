' Shows a block of text read from a yearly ASCII file in the application folder and lets the user
' print it. On load the form opens the file for the year of Sdate, or the previous year's file if
' that one is absent, and copies into KeimTxt the text between two SymbEscode markers. Printing
' runs through a print dialog and the PrintPage handler. The field n carries the print position
' from one page to the next.
Imports System.Drawing.Printing
Public Class Keimena
    Inherits System.Windows.Forms.Form
    
    Private Sub ExitBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ExitBut.Click

        Me.Close()

    End Sub

    ''' <summary>
    ''' Puts focus on the exit button each time the form is activated, so Enter closes it.
    ''' </summary>
    Private Sub Keimena_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated

        Me.ExitBut.Focus()

    End Sub

    Private Sub Keimena_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown

        Dim KeyCode As Short = eventArgs.KeyCode

        ' Escape is marked handled so no other control reacts to the key after the form closes.
        If KeyCode = System.Windows.Forms.Keys.Escape Then
            eventArgs.Handled = True
            Me.Close()
        End If

    End Sub

    Private Sub Keimena_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        Dim MainForm As System.Windows.Forms.Form
        Dim SelImerom, EndKeim As Integer
        Dim Fstr As String
        On Error GoTo ErrLbl
        Me.Left = (MainClWid - Me.Width) / 2
        Me.Top = (MainClHei - Me.Height) / 2
        ' Dir$ returns an empty string when the file is missing, and then the code falls back to
        ' the previous year's file.
        If Dir$(My.Application.Info.DirectoryPath & "\Keim" & DateAndTime.Year(Sdate) & ".Asc") <> "" Then
            FileOpen(1, My.Application.Info.DirectoryPath & "\Keim" & DateAndTime.Year(Sdate) & ".Asc", OpenMode.Input, OpenAccess.Read, OpenShare.Shared)
        Else
            FileOpen(1, My.Application.Info.DirectoryPath & "\Keim" & DateAndTime.Year(Sdate) - 1 & ".Asc", OpenMode.Input, OpenAccess.Read, OpenShare.Shared)
        End If
        Fstr = InputString(1, LOF(1))
        MainForm = System.Windows.Forms.Application.OpenForms.Item(System.Windows.Forms.Application.OpenForms.Count - 2)
        SelImerom = InStr(1, Fstr, SymbEscode + "S")
        ' InStr gives the position where the start marker begins, so 7 characters are skipped from
        ' there. For example, a marker at 100 makes the text start at 107.
        SelImerom = SelImerom + 7
        EndKeim = InStr(SelImerom, Fstr, SymbEscode + "E")
        ' Takes everything up to, but not including, the end marker found after the start.
        KeimTxt.Text = Mid(Fstr, SelImerom, EndKeim - SelImerom)
        FileClose(1)
        Exit Sub
ErrLbl:
        ' File handle 1 is closed on failure too, so a later load can reopen it.
        FileClose(1)
        ErrMess(10, "", "", 0)
        Exit Sub

    End Sub

    Private Sub PrtBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles PrtBut.Click

        On Error GoTo ErrLbl
        ComDlgPrint.Document = New PrintDocument
        ComDlgPrint.Document.PrintController = New StandardPrintController
        If ComDlgPrint.ShowDialog() = Windows.Forms.DialogResult.Cancel Then
            MsgBox("Λάθος εκτύπωσης: Η ενέργεια ακυρώθηκε.", , "Πρόβλημα Εκτύπωσης")
            Exit Sub
        End If
        ' The handler is attached only while Print runs and is removed afterwards, so repeated
        ' clicks don't stack handlers.
        AddHandler ComDlgPrint.Document.PrintPage, AddressOf PrintPage
        ComDlgPrint.Document.Print()
        RemoveHandler ComDlgPrint.Document.PrintPage, AddressOf PrintPage
        Exit Sub
ErrLbl:
        ' Resets the page position so the next print starts at the beginning of the text.
        n = 0
        MsgBox("Λάθος εκτύπωσης: " & Err.Description, , "Πρόβλημα Εκτύπωσης")
        ComDlgPrint.Document.Dispose()
        Exit Sub

    End Sub

    Dim n As Integer 'Position in the text where the next printed page starts.

    Private Sub PrintPage(ByVal sender As Object, ByVal e As Drawing.Printing.PrintPageEventArgs)

        Dim theFont As Font
        Dim vizH, vizW, pedX, pedY, charsFitted, linesFilled As Integer
        Dim portTRect, _landTRect As Rectangle
        Dim strFormat As StringFormat
        theFont = KeimTxt.Font
        With ComDlgPrint.Document.DefaultPageSettings
            vizH = .PaperSize.Height - .Margins.Top - .Margins.Bottom
            vizW = .PaperSize.Width - .Margins.Left - .Margins.Right
            pedX = ComDlgPrint.Document.DefaultPageSettings.Margins.Left
            pedY = ComDlgPrint.Document.DefaultPageSettings.Margins.Top
        End With
        ' MeasureString overwrites this value with the number of lines that actually fit.
        linesFilled = Math.Round(vizH / theFont.Height)
        portTRect = New Rectangle(pedX, pedY, vizW, vizH)
        _landTRect = New Rectangle(pedX, pedY, vizH, vizW)
        strFormat = New StringFormat(StringFormatFlags.LineLimit)
        ' In landscape the printable width and height are swapped.
        Dim PageRect As Rectangle = If(ComDlgPrint.Document.DefaultPageSettings.Landscape, _landTRect, portTRect)
        ' Mid is 1-based while Substring is 0-based, so n+1 and n point to the same character.
        ' LineLimit makes charsFitted count only whole lines.
        e.Graphics.MeasureString(Mid(KeimTxt.Text, n + 1), theFont, PageRect.Size, strFormat, charsFitted, linesFilled)
        e.Graphics.DrawString(KeimTxt.Text.Substring(n, charsFitted), theFont, Brushes.Black, PageRect, strFormat)
        n += charsFitted
        If n < KeimTxt.Text.Length Then
            e.HasMorePages = True
        Else
            e.HasMorePages = False
            ' Resets n after the last page, so the next print starts from the first character.
            n = 0
        End If

    End Sub

End Class
