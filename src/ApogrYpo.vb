' Lets the user pick a code from table Ypo for the company in EntRec, shows its Yaddr, and passes
' the code to the Entypa form through the shared EntYpo. Load swaps the shared Scomp for EntRec
' and FormClosing puts it back, so the F3 search window sees this company while the form is open.
' Ycode_Leave checks every typed or picked code against the database; Enter, the arrow keys, F10
' and the return from the search all go through it. KeyPr keeps the last key so Activated can tell
' a return from the search apart from other activations.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Public Class ApogrYpo
	Inherits System.Windows.Forms.Form
	''' <summary>
	''' Shown by Save as an MDI child of Main.
	''' </summary>
	Private Ent As New Entypa
	Dim FldCnt As Short

	''' <summary>
	''' Last key seen by KeyDown; F3 here tells Activated that the search window was opened.
	''' </summary>
	Dim KeyPr As Short
	''' <summary>
	''' Holds the caller's Scomp while this form overrides it, for FormClosing to restore.
	''' </summary>
	Dim CmpCode As String

    Private Sub ExitBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ExitBut.Click
        ' Clears EntYpo so no code is passed on when the form is left without saving.
        EntYpo = ""
        Me.Close()
    End Sub
    Private Sub Find_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Find.Click
        ' Focus moves first because the F3 branch opens the search only when Ycode is the active
        ' control.
        Ycode.Focus()
        ApogrYpo_KeyDown(Me, New System.Windows.Forms.KeyEventArgs(Keys.F3))
    End Sub
    Private Sub ApogrYpo_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
        ' This runs when the form is reactivated after the F3 search
        ' window, and takes the picked code only while Ycode still has focus.
        If KeyPr = System.Windows.Forms.Keys.F3 Then
            If VB.Left(Me.ActiveControl.Name, 5) = "Ycode" Then
                ' The search result holds the company code in its first 10 characters and the
                ' Ycode in characters 11 to 14. It is taken only when the company part matches
                ' EntRec, and Ycode_Leave then checks it again.
                If VB.Trim(VB.Left(Gcode(5), 10)) = VB.Trim(EntRec) Then
                    Ycode.Text = VB.Trim(VB.Mid(Gcode(5), 11, 4))
                    Ycode_Leave(Ycode, New System.EventArgs())
                End If
            End If
        End If
    End Sub
    Private Sub ForAll_Click(ByVal sender As Object, ByVal e As EventArgs)
        If VB.Left(sender.Name, 4) <> "Find" And Not (TypeOf (sender) Is System.Windows.Forms.Button) Then
            Me.Activate()
        End If
    End Sub
    Private Sub Frm_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Click
        Me.Activate()
    End Sub
    Private Sub ApogrYpo_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        'Define a list to store all the controls
        Dim ctlList As New System.Collections.Generic.List(Of System.Windows.Forms.Control)

        'Add the first control to the list.
        Dim ctl As System.Windows.Forms.Control = Me.GetNextControl(Me, True)
        ctlList.Add(ctl)

        'Fill up the list with all controls on the form
        While ctl IsNot Nothing
            ' Get a reference to  the "next" control on the form.
            ctl = Me.GetNextControl(ctl, True)
            If ctl IsNot Nothing Then ctlList.Add(ctl)
        End While

        For Each c As Control In ctlList
            ' Every control's Click goes here, buttons included; ForAll_Click reactivates the form
            ' except for Find and buttons.
            AddHandler c.Click, AddressOf ForAll_Click
        Next

        KeyPr = 0
        Dim frm As System.Windows.Forms.Form
        CmpCode = Scomp
        Scomp = EntRec
        ' Centres the form in Main's client area, e.g. MainClHei 600 and Height 200 give Top 200.
        Me.Top = CInt((MainClHei - Me.Height) / 2)
        Me.Left = CInt((MainClWid - Me.Width) / 2)
        frm = Me
        FixColors(frm)
        CountCtrls((Me), FldCnt)
    End Sub

    Private Sub ApogrYpo_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Scomp = CmpCode
    End Sub
    Private Sub SaveBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SaveBut.Click
        EntYpo = Ycode.Text
        Ent.MdiParent = Main
        Ent.Show()
        Me.Close()
    End Sub
    Private Sub ApogrYpo_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        ' The high word of KeyData holds the modifier flags, so Shift, Ctrl or Alt makes this
        ' nonzero and skips every shortcut below.
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        If Shift = 0 Then
            Select Case KeyCode
                Case System.Windows.Forms.Keys.Down, System.Windows.Forms.Keys.Up, System.Windows.Forms.Keys.Enter
                    eventArgs.Handled = True
                    Ycode_Leave(Ycode, New System.EventArgs())
                Case System.Windows.Forms.Keys.Escape
                    ExitBut_Click(ExitBut, New System.EventArgs())
                Case System.Windows.Forms.Keys.F3
                    eventArgs.Handled = True
                    If VB.Left(Me.ActiveControl.Name, 5) = "Ycode" Then
                        YpoSrch.MdiParent = Main
                        YpoSrch.Show()
                    End If
                Case System.Windows.Forms.Keys.F10
                    eventArgs.Handled = True
                    Ycode_Leave(Ycode, New System.EventArgs())
                    SaveBut_Click(SaveBut, New System.EventArgs())
                    KeyCode = 0
            End Select
        End If
        ' Stored for every key, so any key pressed after F3 cancels the pick-up in Activated.
        KeyPr = KeyCode
    End Sub
    Private Sub Ycode_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ycode.Leave
        Dim MR As New ADODB.Recordset
        If Trim(Ycode.Text) = "" Then Yaddr.Text = "" : Exit Sub
        ' Quotes are doubled for the SQL literals. A keyset, read-only cursor makes
        ' RecordCount a real count.
        MR.Open("Select Yaddr From Ypo Where Ccode='" & Replace(EntRec, "'", "''") & "' And Ycode='" & Replace(Trim(Ycode.Text), "'", "''") & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
        If MR.RecordCount > 0 Then
            Yaddr.Text = MR.Fields(0).Value
        Else
            ' An unknown code is emptied rather than kept, so Save then passes an empty EntYpo.
            Ycode.Text = ""
            Yaddr.Text = ""
        End If
        MR.Close()
        MR = Nothing
    End Sub
End Class
