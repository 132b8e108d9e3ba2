''' <summary>
''' A dialog that collects a year and a start and end month into the shared values Etoss and Mons.
''' On load it centres itself in the main client area and defaults to the year of Sdate and months 1
''' to 12. Leaving a month box normalizes its value. Saving reruns that normalization on both boxes
''' before it writes the values and disposes the form, while exit writes zero months instead. Enter,
''' Up, Down, Escape and F10 pressed without modifiers drive field navigation, exit and save.
''' </summary>
Public Class BebEisf
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Filled by CountCtrls on load and passed to the Lbmodule navigation helpers.
    ''' </summary>
    Dim FldCnt As Short

    Private Sub ExitBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ExitBut.Click
        ' Both month slots get zero in place of the entered months, and Etoss is left as it was.
        Mons(0) = 0 : Mons(1) = 0
        Me.Dispose()
    End Sub

    Private Sub BebEisf_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' Centred on the main client area: with MainClHei 600 and Height 200, Top becomes 200.
        Me.Top = CInt((MainClHei - Me.Height) / 2)
        Me.Left = CInt((MainClWid - Me.Width) / 2)
        FixColors(Me) : CountCtrls(Me, FldCnt)
        Etos.Text = CStr(Year(Sdate))
        Mon(0).Text = "1" : Mon(1).Text = "12"
    End Sub
    Private Sub Mon_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Mon.Enter
        ' Mon is a control array, and index 0 is the start month and 1 the end month.
        Dim Index As Short = Mon.GetIndex(CType(eventSender, System.Windows.Forms.TextBox))
        Mon(Index).SelectionStart = 0
        ' Selecting the whole text means typing replaces the old value.
        Mon(Index).SelectionLength = Mon(Index).MaxLength
    End Sub
    Private Sub Mon_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Mon.Leave
        Dim Index As Short = Mon.GetIndex(CType(eventSender, System.Windows.Forms.TextBox))
        ' An empty month, below 1 or above 12 becomes the month of Sdate, e.g. "15" with Sdate in March
        ' turns to "3". The start month is not checked against the end month.
        FixNumTxt(Mon(Index), 0, False) : If Val(Mon(Index).Text) < 1 Or Val(Mon(Index).Text) > 12 Then Mon(Index).Text = CStr(Month(Sdate))
    End Sub
    Private Sub Etos_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Etos.Enter
        Etos.SelectionStart = 0
        Etos.SelectionLength = Etos.MaxLength
    End Sub
    Private Sub Etos_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Etos.Leave
        FixNumTxt(Etos, 0, False)
    End Sub
    Private Sub SaveBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SaveBut.Click
        ' Runs the Leave check on both boxes first, so a value typed into a box that still has
        ' focus is normalized before CByte converts it.
        Mon_Leave(Mon(0), New System.EventArgs()) : Mon_Leave(Mon(1), New System.EventArgs())
        ' Val of an empty box gives 0, and the year has no range check here.
        Etoss = CShort(Val(Etos.Text))
        Mons(0) = CByte(Val(Mon(0).Text)) : Mons(1) = CByte(Val(Mon(1).Text))
        Me.Dispose()
    End Sub
    Private Sub BebEisf_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Dim KeyCode As Short = CShort(eventArgs.KeyCode)
        ' The modifier flags sit above the low 16 bits of KeyData, so Shift is 0 only when no
        ' Shift, Ctrl or Alt is held.
        Dim Shift As Short = CShort(eventArgs.KeyData \ &H10000)
        If Shift = 0 Then
            Select Case KeyCode
                Case System.Windows.Forms.Keys.Return
                    ' Enter and Down both call KeyDown with the active control's TabIndex, and Up
                    ' calls KeyUp.
                    eventArgs.Handled = True : Lbmodule.KeyDown(Me, FldCnt, Me.ActiveControl.TabIndex, True) : KeyCode = 0
                Case System.Windows.Forms.Keys.Up
                    eventArgs.Handled = True : Lbmodule.KeyUp(Me, FldCnt, Me.ActiveControl.TabIndex, True) : KeyCode = 0
                Case System.Windows.Forms.Keys.Down
                    eventArgs.Handled = True : Lbmodule.KeyDown(Me, FldCnt, Me.ActiveControl.TabIndex, True) : KeyCode = 0
                Case System.Windows.Forms.Keys.Escape
                    eventArgs.Handled = True : ExitBut_Click(ExitBut, New System.EventArgs())
                Case System.Windows.Forms.Keys.F10
                    eventArgs.Handled = True : SaveBut_Click(SaveBut, New System.EventArgs()) : KeyCode = 0
            End Select
        End If
    End Sub
End Class
