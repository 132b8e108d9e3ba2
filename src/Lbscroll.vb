Option Strict Off
Option Explicit On

Partial Public Class Lbscroll
    Inherits System.Windows.Forms.Form
    Private MultiSel As Boolean
    ' The form whose field opened the list. Under Mono the caller loses its ActiveControl while the
    ' list is active (My.MyApplication.KeepActiveControls keeps it), but the callers read
    ' Me.ActiveControl right after Show(), so the list puts the kept field back once it is
    ' activated, and takes it away again when it closes, so that Mono raises the caller's
    ' Activated on return (KeepActiveControls then puts it back before that runs).
    Private Caller As System.Windows.Forms.Form
    '
    ' ********************************************************************************************
    ' * Λίστα Επιλογής
    ' * =============================================================
    ' * X, Y   : Θέση της λίστας
    ' * Tit    : Τίτλος
    ' * Choice : Γραμμές της λίστας, καθεμία τελειώνει σε "|"
    ' * Multi  : True επιλογή πολλών γραμμών (ScrStr), False μιας γραμμής (ScrSel)
    ' ********************************************************************************************
    '
    Public Sub InitScroll(ByVal X As Integer, ByVal Y As Integer, ByVal Tit As String, ByVal Choice As String, ByVal Multi As Boolean)
        Dim Lst As System.Windows.Forms.ListBox
        Dim J, P As Integer
        ' Nothing is picked until the user picks, so Esc or Έξοδος leaves ScrSel 0 and ScrStr "".
        Lbprog.ScrSel = 0
        Lbprog.ScrStr = ""
        Text = Tit
        MultiSel = Multi
        ' The callers that pick many centre the list in the main window in pixels; the callers
        ' that pick one place it beside their field in twips.
        If Not Multi Then
            X = VB6.TwipsToPixelsX(X)
            Y = VB6.TwipsToPixelsY(Y)
        End If
        ' The whole list stays inside the main window's client area.
        Left = Math.Max(0, Math.Min(X, MainClWid - Width))
        Top = Math.Max(0, Math.Min(Y, MainClHei - Height))
        Lscroll.Visible = Not Multi
        Lcheck.Visible = Multi
        If Multi Then Lst = Lcheck Else Lst = Lscroll
        Lst.Items.Clear()
        J = 1
        Do
            ' Each entry ends with "|"; text after the last "|" is not added. "AB|CDE|" adds AB and CDE.
            P = InStr(J, Choice, "|")
            If P <> 0 Then
                Lst.Items.Add(Mid(Choice, J, P - J))
                J = P + 1
            End If
        Loop Until P = 0
        If Lst.Items.Count > 0 Then Lst.SelectedIndex = 0
        Lst.Focus()
    End Sub

    Private Sub Pick()
        Dim I As Integer
        Dim Flags As String = ""
        If MultiSel Then
            ' ScrStr gets one character per row, in list order: "1" for a checked row, "0" for the
            ' others. With no row checked, the highlighted row is the pick.
            For I = 0 To Lcheck.Items.Count - 1
                If Lcheck.GetItemChecked(I) Or (Lcheck.CheckedIndices.Count = 0 And I = Lcheck.SelectedIndex) Then
                    Flags = Flags & "1"
                Else
                    Flags = Flags & "0"
                End If
            Next I
            Lbprog.ScrStr = Flags
        ElseIf Lscroll.SelectedIndex >= 0 Then
            ' ScrSel counts rows from 1, so the first row gives 1 and 0 stays "no pick".
            Lbprog.ScrSel = Lscroll.SelectedIndex + 1
        End If
        Close()
    End Sub

    Private Sub SetCallerCtl(ByVal Put As Boolean)
        If Caller IsNot Nothing AndAlso My.MyApplication.KeptControls.ContainsKey(Caller) Then My.MyApplication.ActiveControlField.SetValue(Caller, If(Put, My.MyApplication.KeptControls(Caller), Nothing))
    End Sub

    Private Sub Lbscroll_ParentChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.ParentChanged
        ' Callers set MdiParent before Show(), while their own form is still the active child.
        If Caller Is Nothing AndAlso MdiParent IsNot Nothing Then Caller = MdiParent.ActiveMdiChild
    End Sub

    Private Sub Lbscroll_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
        SetCallerCtl(True)
    End Sub

    Private Sub Lbscroll_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        SetCallerCtl(False)
    End Sub

    Private Sub ExitBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ExitBut.Click
        Close()
    End Sub

    Private Sub Epilbut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles EpilBut.Click
        Pick()
    End Sub

    Private Sub Lscroll_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Lscroll.DoubleClick
        Pick()
    End Sub

    Private Sub Lbscroll_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' KeyPreview is on, so Enter and Escape reach the form while the list has focus. The key
        ' is consumed so that it does not reach the caller's field after the list closes.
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
