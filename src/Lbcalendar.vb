Option Strict Off
Option Explicit On

Partial Public Class Lbcalendar
    Inherits System.Windows.Forms.Form
    '
    ' ********************************************************************************************
    ' * Ημερολόγιο: η ημερομηνία που επιλέγεται επιστρέφει στο Wdate ως ηη/μμ/εεεε
    ' * Χωρίς επιλογή (Esc, Έξοδος) το Wdate μένει κενό.
    ' ********************************************************************************************
    '
    Private Sub Lbcalendar_VisibleChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.VisibleChanged
        ' Callers open the same form with ShowDialog each time, so Wdate is cleared at every
        ' showing: closing without a pick leaves it empty.
        If Visible Then
            Lbprog.Wdate = ""
            ' The calendar takes the size its font needs, so the buttons and the form follow it.
            EpilBut.Top = MonthView.Bottom + 7
            ExitBut.Top = EpilBut.Top
            ClientSize = New System.Drawing.Size(MonthView.Right + MonthView.Left, EpilBut.Bottom + MonthView.Top)
            MonthView.Focus()
        End If
    End Sub

    Private Sub Pick()
        ' Always "/" as separator, whatever the culture: callers read day, month and year by
        ' position (e.g. Mid(Wdate, 4, 2) is the month).
        Lbprog.Wdate = MonthView.SelectionStart.ToString("dd/MM/yyyy", System.Globalization.CultureInfo.InvariantCulture)
        Close()
    End Sub

    Private Sub MonthView_DateSelected(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.DateRangeEventArgs) Handles MonthView.DateSelected
        Pick()
    End Sub

    Private Sub Epilbut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles EpilBut.Click
        Pick()
    End Sub

    Private Sub ExitBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ExitBut.Click
        Close()
    End Sub

    Private Sub Lbcalendar_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' KeyPreview is on, so Enter and Escape reach the form while the calendar has focus.
        Select Case eventArgs.KeyCode
            Case System.Windows.Forms.Keys.Escape
                eventArgs.SuppressKeyPress = True
                Close()
            Case System.Windows.Forms.Keys.Return
                eventArgs.SuppressKeyPress = True
                Pick()
        End Select
    End Sub
End Class
