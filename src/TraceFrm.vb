' Shows 26 trace lines taken from LbCalcMis.Trace in labels, centred in the main client area, and
' lets the user print the form or close it with a button or Escape. Printing hides both buttons
' while the client area is captured, then shows them again on success or on error.
Option Strict Off
Option Explicit On
Public Class TraceFrm
    Inherits System.Windows.Forms.Form

    Private Sub ExitBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ExitBut.Click
        Dispose()
    End Sub

    Private Sub TraceFrm_Load(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim i As Byte

        ' Centres the form, for example MainClHei 600 and Height 400 give Top 100.
        Top = CInt((MainClHei - Height) / 2)
        Left = CInt((MainClWid - Width) / 2)
        FixColors(Me)
        ' Label index i shows Trace entry i, for indices 0 through 25.
        For i = 0 To 25
            Lbl(i).Text = LbCalcMis.Trace(i)
        Next i
    End Sub

    Private Sub TraceFrm_KeyDown(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        If KeyCode = System.Windows.Forms.Keys.Escape Then
            eventArgs.Handled = True
            Dispose()
        End If
    End Sub
    Private Sub PrtBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles PrtBut.Click
        On Error GoTo Err_Renamed
        ComDlgPrint.PrinterSettings.DefaultPageSettings.Landscape = False

        If ComDlgPrint.ShowDialog() = System.Windows.Forms.DialogResult.Cancel Then MsgBox("Λάθος εκτύπωσης: Η ενέργεια ακυρώθηκε.", MsgBoxStyle.OkOnly, "Πρόβλημα Εκτύπωσης") : Exit Sub

        PrintForm1.PrinterSettings = ComDlgPrint.PrinterSettings
        ' Hiding the buttons keeps them out of the printed image.
        PrtBut.Visible = False

        ExitBut.Visible = False
        PrintForm1.Print(Me, Microsoft.VisualBasic.PowerPacks.Printing.PrintForm.PrintOption.CompatibleModeClientAreaOnly)
        PrtBut.Visible = True

        ExitBut.Visible = True
        Exit Sub
' Any printing error brings the buttons back before the message is shown.
Err_Renamed:
        PrtBut.Visible = True
        ExitBut.Visible = True
        MsgBox(Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
    End Sub
End Class
