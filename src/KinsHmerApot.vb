' Shows the non-blank entries of Wlins in successive Lbl controls and centres the form on the area
' given by MainClWid and MainClHei. Exit or Escape disposes the form, and Print sends its client
' area to a printer picked in a dialog.
Option Strict Off
Option Explicit On

Public Class KinsHmerApot
    Inherits System.Windows.Forms.Form
    Private Sub ExitBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ExitBut.Click
        Me.Dispose()
    End Sub
    Private Sub KinsHmerApot_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        ' Escape (ASCII 27) closes the form.
        If KeyAscii = 27 Then
            Me.Dispose()
        End If
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub
    Private Sub KinsHmerApot_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim ll As Byte
        Dim i As Byte

        Call FixColors(Me)
        ' For example, MainClWid 800 and form width 400 give Left 200.
        Me.Left = CInt((MainClWid - Me.Width) / 2)
        Me.Top = CInt((MainClHei - Me.Height) / 2)
        ll = 0
        ' Blank entries are skipped so that Lbl fills from index 0 with no gaps, which needs as
        ' many Lbl entries as there are non-blank lines among the 31.
        For i = 0 To 30
            If Trim(Wlins(i)) <> "" Then
                Lbl(ll).Text = Wlins(i)
                ll = ll + 1
            End If
        Next i
    End Sub
    Private Sub PrtBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles PrtBut.Click
        On Error GoTo ERR1

        ComDlgPrint.PrinterSettings.DefaultPageSettings.Landscape = False
        If ComDlgPrint.ShowDialog() = Windows.Forms.DialogResult.OK Then
            PrintForm1.PrinterSettings = ComDlgPrint.PrinterSettings
            ' Both buttons are hidden so they stay out of the printout, and they are shown again
            ' after printing or in the error handler.
            PrtBut.Visible = False
            ExitBut.Visible = False
            PrintForm1.Print(Me, Microsoft.VisualBasic.PowerPacks.Printing.PrintForm.PrintOption.CompatibleModeClientAreaOnly)
            PrtBut.Visible = True
            ExitBut.Visible = True
        Else
            MsgBox("Λάθος εκτύπωσης: Η ενέργεια ακυρώθηκε.", , "Πρόβλημα Εκτύπωσης")
        End If
        GoTo OUT1
ERR1:
        PrtBut.Visible = True
        ExitBut.Visible = True
        MsgBox(Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
OUT1:
        On Error GoTo 0
    End Sub
End Class
