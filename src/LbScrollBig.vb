' Shows a pop-up list of choices parsed from a pipe-delimited string and reports the pick through
' Lbprog.ScrSel and Lbprog.ScrStr. A caller runs InitScroll to fill and place the list.
' Double-click, the select button or Enter stores the focused item's index and text and closes the
' form. Escape or the exit button closes it with index 0 and an empty string.
Option Strict Off
Option Explicit On

Partial Public Class LbScrollBig
    Inherits System.Windows.Forms.Form
    Private I As Short
    '
    ' ********************************************************************************************
    ' * Εισαγωγή Παραμέτρων
    ' * =============================================================
    ' * X : Αριστερή Κάτω Συντεταγμένη
    ' *
    ' ********************************************************************************************
    '
    Public Sub InitScroll(ByVal X As Short, ByRef Y As Short, ByVal Tit As Object, ByRef Choice As String)
        On Error GoTo ErrorHandler
        ' Results are reset first, so a close without a selection leaves index 0 and an empty
        ' string.
        Lbprog.ScrSel = 0
        Lbprog.ScrStr = ""
        Text = VB6.Format(Tit)
        ' X and Y are in twips and are converted to pixels for the form position.
        Left = VB6.TwipsToPixelsX(X)
        Top = VB6.TwipsToPixelsY(Y)
        Dim J As Short
        Dim P As Short
        Dim mx As Short
        J = 1
        Do
            ' Only text followed by a pipe becomes an item: "A|BC|D" adds "A" and "BC" and drops
            ' "D", and mx keeps the longest item length minus one, which is 1 here.
            P = InStr(J, Choice, "|")
            If P <> 0 Then
                Lscroll.Items.Add(Mid(Choice, J, P - J))
                If mx < P - J - 1 Then mx = P - J - 1
                J = P + 1
            End If
        Loop Until P = 0
        Lscroll.Focus()
        ' With no pipe in Choice there is no item 0, so execution jumps to the handler, which
        ' shows the message and closes the form.
        Lscroll.FocusedItem = Lscroll.Items.Item(0)
        Lscroll.Items.Item(0).Selected = True
        ' Width is 126 twips per unit of mx, so an mx of 1 gives 126 twips.
        Lscroll.Columns(0).Width = VB6.TwipsToPixelsX(126 * mx)
        '
        Exit Sub
ErrorHandler: 'Οποιοδήποτε σφάλμα...
        MsgBox(Err.Description, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "ΠΡΟΣΟΧΗ")
        Close()
        Exit Sub
    End Sub

    Private Sub ExitBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ExitBut.Click
        Lbprog.ScrSel = 0
        Lbprog.ScrStr = ""
        Close()
    End Sub
    '
    Private Sub LbScrollBig_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim keycode As Short = eventArgs.KeyCode
        Select Case keycode
            ' Escape closes without writing, so the values reset by InitScroll remain.
            Case System.Windows.Forms.Keys.Escape
                Close()
                Exit Sub
            Case System.Windows.Forms.Keys.Return
                GoTo KeySelect
        End Select
        Exit Sub
KeySelect:
        Lbprog.ScrSel = Lscroll.FocusedItem.Index
        Lbprog.ScrStr = Lscroll.FocusedItem.Text
        Close()
        Exit Sub
    End Sub
    '
    Private Sub Lscroll_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Lscroll.DoubleClick
        Lbprog.ScrSel = Lscroll.FocusedItem.Index
        Lbprog.ScrStr = Lscroll.FocusedItem.Text
        Close()
        Exit Sub
    End Sub
    Private Sub Epilbut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles EpilBut.Click
        Lbprog.ScrSel = Lscroll.FocusedItem.Index
        Lbprog.ScrStr = Lscroll.FocusedItem.Text
        Close()
        Exit Sub
    End Sub
    Private Sub ForAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Clicks on buttons and on controls whose name starts with Find don't activate the form.
        If Microsoft.VisualBasic.Left(sender.Name, 4) <> "Find" And Not (TypeOf sender Is System.Windows.Forms.Button) Then Activate()
    End Sub

    Private Sub Frm_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Click
        Activate()
    End Sub
    Private Sub LbScrollBig_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Κλικ για όλα τα αντικείμενα εκτός από τα Button του για να κλείσει το Frame Search
        Dim theControls As New System.Collections.Generic.List(Of System.Windows.Forms.Control)
        Dim nextControl As System.Windows.Forms.Control

        ' GetNextControl walks the tab order, and the loop stops when it returns Nothing.
        nextControl = Me.GetNextControl(Me, True)
        theControls.Add(nextControl)
        While Not nextControl Is Nothing
            nextControl = Me.GetNextControl(nextControl, True)
            If Not nextControl Is Nothing Then theControls.Add(nextControl)

        End While

        Dim ctl As System.Windows.Forms.Control

        For Each ctl In theControls
            AddHandler ctl.Click, AddressOf ForAll_Click
        Next ctl
    End Sub

End Class
