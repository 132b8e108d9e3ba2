' Handles closing and keyboard control for the report preview form. Keys scroll the view, move
' between pages and records, or print, and each move only runs while its matching toolbar item is
' visible. Exodos releases the result recordsets on the way out.
Option Strict Off
Option Explicit On

Imports ADODB
Partial Public Class Entypa
	Inherits System.Windows.Forms.Form

    Private Sub Exodos()
        ' Each failing statement is skipped through Resume Next, so a recordset that is already
        ' closed or Nothing does not stop the rest of the cleanup.
        On Error GoTo L0
        ' The = comparison binds tighter than And, so this reads Lpdf And LpdfOk And (Lemail = 0).
        If Lpdf And LpdfOk And Lemail = 0 Then
            ErrMess(43, "", "", 0)
        End If
        RstRslt2.Close()
        RstRslt1.Close()
        RstRslt2 = Nothing
        RstRslt1 = Nothing
        ' RstRslt3 is opened only for these Lsel values, so only they close it.
        If Lsel = 2 Or Lsel = 4 Or Lsel = 5 Or Lsel = 7 Or Lsel = 36 Then
            RstRslt3.Close()
            RstRslt3 = Nothing
        End If
        GoTo L1
L0:
        Resume Next
L1:
        On Error GoTo 0
    End Sub

    Private Sub Entypa_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
        Using Gr As System.Drawing.Graphics = Me.CreateGraphics()
            ' Above 96 DPI, the user is warned and the form closes.
            If (Gr.DpiY > 96) Then
                MsgBox("Απαιτούνται μικρές γραμματοσειρές. Επικοινωνήστε με τη Contoso.", MsgBoxStyle.OkOnly, "Πρόβλημα Εκτύπωσης")
                Me.Close()
            End If
        End Using
    End Sub

    Private Sub Entypa_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        ' Dividing by &H10000 leaves only the modifier bits. Shift is 1, Control is 2 and Alt is
        ' 4. For example, Ctrl+PageUp is &H20021, which gives 2.
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        Select Case KeyCode
            Case System.Windows.Forms.Keys.Escape '27 'Esc
                eventArgs.Handled = True
                Me.Close()
            Case System.Windows.Forms.Keys.PageUp '33 'PageUp
                eventArgs.Handled = True
                ' PageUp and PageDown turn pages only without Control. With Control, the second
                ' Select moves between records instead.
                If Shift <> 2 AndAlso Tools.Items(5).Visible Then Call PrevPage()
            Case System.Windows.Forms.Keys.PageDown '34 'PageDown
                eventArgs.Handled = True
                If Shift <> 2 AndAlso Tools.Items(6).Visible Then Call NextPage()
            Case System.Windows.Forms.Keys.End '35 'End
                eventArgs.Handled = True
                If Tools.Items(4).Visible Then Call LastRec()
            Case System.Windows.Forms.Keys.Home '36 'Home
                eventArgs.Handled = True
                If Tools.Items(1).Visible Then Call FrstRec()
            Case System.Windows.Forms.Keys.Left '37 'Left
                eventArgs.Handled = True
                If HScroll.Value > HScroll.SmallChange Then
                    HScroll.Value = HScroll.Value - HScroll.SmallChange
                Else
                    HScroll.Value = HScroll.Minimum
                End If
            Case System.Windows.Forms.Keys.Up '38 'Up
                eventArgs.Handled = True
                If VScroll.Value > VScroll.SmallChange Then
                    VScroll.Value = VScroll.Value - VScroll.SmallChange
                Else
                    VScroll.Value = VScroll.Minimum
                End If
            Case System.Windows.Forms.Keys.Right '39 'Right
                eventArgs.Handled = True
                ' The highest value a user can reach is Maximum - LargeChange + 1. With Maximum
                ' 100, LargeChange 10 and SmallChange 5, a Value of 88 would step to 93, so it is
                ' clamped to 91.
                If HScroll.Value + HScroll.SmallChange < HScroll.Maximum - HScroll.LargeChange + 1 Then
                    HScroll.Value = HScroll.Value + HScroll.SmallChange
                Else
                    HScroll.Value = HScroll.Maximum - HScroll.LargeChange + 1
                End If
            Case System.Windows.Forms.Keys.Down '40 'Down
                eventArgs.Handled = True
                If VScroll.Value + VScroll.SmallChange < VScroll.Maximum - VScroll.LargeChange + 1 Then
                    VScroll.Value = VScroll.Value + VScroll.SmallChange
                Else
                    VScroll.Value = VScroll.Maximum - VScroll.LargeChange + 1
                End If
            Case System.Windows.Forms.Keys.F10 '121 'F10
                eventArgs.Handled = True
                Call PrtEnt()
        End Select
        ' Only the Control-alone combination (2) is acted on here.
        Select Case Shift
            Case 2
                Select Case KeyCode
                    Case System.Windows.Forms.Keys.PageUp '33 'PageUp
                        eventArgs.Handled = True
                        If Tools.Items(2).Visible Then Call PrevRec()
                    Case System.Windows.Forms.Keys.PageDown '34 'PageDown
                        eventArgs.Handled = True
                        If Tools.Items(3).Visible Then Call NextRec()
                    Case Keys.P
                        eventArgs.Handled = True
                        PrtEnt()
                End Select
        End Select
    End Sub

    Private Sub ForAll_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Msgr As System.Windows.Forms.Control = sender
        ' Activates the form unless the clicked control's name starts with "Find" or the control
        ' is a Button. Name is read late-bound, which Option Strict Off allows.
        If Microsoft.VisualBasic.Left(sender.Name, 4) <> "Find" And Not TypeOf Msgr Is System.Windows.Forms.Button Then Me.Activate()
    End Sub

    Private Sub Frm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Click
        Me.Activate()
    End Sub
End Class
