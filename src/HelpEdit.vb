' Edits one help text as rich text in an MDI child window, loading it from and saving it to a file
' named by HlpFlName under the application's Help folder. Toolbar buttons, chosen by their
' position, load or save the file or change the selection's font, style and color, while three
' lists set alignment, size and right margin. KeimChng marks unsaved edits: typing and toolbar
' formatting set it, and a successful load or save clears it. Closing through the exit button or
' Escape asks first when it is set.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Public Class HelpEdit
    ''' <summary>
    ''' True while the text has edits not yet saved or reloaded; Exodos reads it before closing.
    ''' </summary>
    Private KeimChng As Boolean
    Private Activd As Boolean 'Window already activated
    Public Sub New()

        'This call is required by the designer.
        InitializeComponent()

        ' MdiParent is set to Main before Main is shown, so this form opens inside it.
        MdiParent = Main
        Main.Show()

    End Sub
    Private Sub Ralign_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ralign.SelectedIndexChanged
        ' The index is used directly as a HorizontalAlignment value (0 Left, 1 Right, 2 Center),
        ' so the list's item order must follow that enum.
        Rhelp.SelectionAlignment = Ralign.SelectedIndex
        Rhelp.Focus()
    End Sub
    Private Sub SelColor()
        ' Cancel and any error both jump to L0, leaving the color and the change flag as they
        ' were.
        On Error GoTo L0
        If ComDlgColor.ShowDialog() = System.Windows.Forms.DialogResult.Cancel Then GoTo L0
        Rhelp.SelectionColor = ComDlgColor.Color
        KeimChng = True
L0:
        Rhelp.Focus()
        On Error GoTo 0
    End Sub
    Private Sub SelFont()
        ' Any error skips the remaining font changes, is shown, and still returns focus to the
        ' editor. Cancel changes nothing.
        On Error GoTo L0
        If ComDlgFont.ShowDialog() = System.Windows.Forms.DialogResult.Cancel Then Rhelp.Focus() : Exit Sub
        Rhelp.SelectionFont = Microsoft.VisualBasic.Compatibility.VB6.Support.FontChangeName(Rhelp.SelectionFont, ComDlgFont.Font.Name)
        Rhelp.SelectionFont = Microsoft.VisualBasic.Compatibility.VB6.Support.FontChangeBold(Rhelp.SelectionFont, ComDlgFont.Font.Bold)
        Rhelp.SelectionFont = Microsoft.VisualBasic.Compatibility.VB6.Support.FontChangeSize(Rhelp.SelectionFont, ComDlgFont.Font.SizeInPoints)
        Rhelp.SelectionFont = Microsoft.VisualBasic.Compatibility.VB6.Support.FontChangeItalic(Rhelp.SelectionFont, ComDlgFont.Font.Italic)

        Rhelp.SelectionFont = Microsoft.VisualBasic.Compatibility.VB6.Support.FontChangeUnderline(Rhelp.SelectionFont, ComDlgFont.Font.Underline)
        KeimChng = True
        Rhelp.Focus()
        Exit Sub
L0:
        MsgBox(Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
        Rhelp.Focus()
        On Error GoTo 0
    End Sub

    Private Sub HelpEdit_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
        ' Runs on the first Activated event only. Setting these indexes raises their
        ' SelectedIndexChanged handlers, so margin and size are applied to the current selection.
        ' Index 10 is "90" and index 4 is "10".
        If Activd Then Exit Sub
        Activd = True
        Rwidth.SelectedIndex = 10
        Ralign.SelectedIndex = 0
        Rsize.SelectedIndex = 4
        Rhelp.RightMargin = CInt(Microsoft.VisualBasic.Compatibility.VB6.Support.TwipsToPixelsX(10890))
    End Sub

    Private Sub HelpEdit_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        ' Escape runs the same exit path as the toolbar's last button. KeyAscii is never changed
        ' here, so Handled is set only for a null character.
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        If KeyAscii = System.Windows.Forms.Keys.Escape Then
            Exodos()
        End If
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub
    Private Sub ForAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Clicking any control other than a Button or a control whose name begins with "Find"
        ' activates this child window. sender is late bound, so it must have a Name property.
        If VB.Left(sender.Name, 4) <> "Find" And Not TypeOf (sender) Is Button Then Activate()
    End Sub

    Private Sub Frm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Click
        Activate()
    End Sub
    Private Sub HelpEdit_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim i As Short
        Dim AllControls As New List(Of Control)
        ' Walks the controls in tab order, starting from the form, so ForAll_Click can be hooked
        ' to each one's Click.
        Dim TmpControl As Control = GetNextControl(Me, True)
        AllControls.Add(TmpControl)
        Do Until TmpControl Is Nothing
            TmpControl = GetNextControl(TmpControl, True)
            If Not TmpControl Is Nothing Then AllControls.Add(TmpControl)
        Loop
        For Each TmpCtrl As Control In AllControls
            AddHandler TmpCtrl.Click, AddressOf ForAll_Click
        Next
        Me.Top = CInt(Microsoft.VisualBasic.Compatibility.VB6.Support.TwipsToPixelsY(50))
        Me.Left = CInt(Microsoft.VisualBasic.Compatibility.VB6.Support.TwipsToPixelsX(100))
        Me.Text = Me.Text & " (" & HlpScrName & ")"
        FixColors(Me)
        ' Fills Rwidth with "80" to "300", 221 items, so each item's index is its value minus 80.
        For i = 80 To 300
            Microsoft.VisualBasic.Compatibility.VB6.Support.SetItemString(Rwidth, i - 80, CStr(i))
        Next i
        ' Cleared last so that setup does not count as an edit.
        KeimChng = False
    End Sub
    Private Sub Rhelp_KeyPress(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Rhelp.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        ' Typed characters set the flag, and so does toolbar formatting. List formatting leaves it
        ' unchanged.
        KeimChng = True
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub
    Private Sub Rsize_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Rsize.SelectedIndexChanged
        ' SelectionFont is Nothing when the selection spans several fonts, and then the size is
        ' left alone. The item text goes through CDec, so each Rsize item must be numeric.
        If Rhelp.SelectionFont IsNot Nothing Then Rhelp.SelectionFont = Microsoft.VisualBasic.Compatibility.VB6.Support.FontChangeSize(Rhelp.SelectionFont, CDec(Microsoft.VisualBasic.Compatibility.VB6.Support.GetItemString(Rsize, Rsize.SelectedIndex)))
        Rhelp.Focus()
    End Sub
    Private Sub Rwidth_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Rwidth.SelectedIndexChanged
        ' The item text times 121 gives twips, then pixels: "90" gives 10890 twips, the value
        ' Activated sets directly.
        Rhelp.RightMargin = CInt(Microsoft.VisualBasic.Compatibility.VB6.Support.TwipsToPixelsX(Microsoft.VisualBasic.Compatibility.VB6.Support.GetItemString(Rwidth, Rwidth.SelectedIndex) * 121))
        Rhelp.Focus()
    End Sub
    Private Sub Tools_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button1.Click, Button2.Click, Button3.Click, Button4.Click, Button5.Click, Button6.Click, Button7.Click, Button8.Click
        ' The action comes from the sender's position in its owner's Items, not from which Button
        ' raised the event, so reordering the toolbar changes what each button does.
        Dim index As Integer = eventSender.Owner.Items.IndexOf(eventSender)
        Select Case index
            Case 0
                LoadFl()
            Case 1
                SaveFl()
            Case 2
                SelFont()
            Case 3 'bold
                ' Bold, italic and underline each toggle against the selection's current font; a
                ' mixed-font selection has no SelectionFont, so nothing changes and the flag stays
                ' as it was.
                If Rhelp.SelectionFont IsNot Nothing Then Rhelp.SelectionFont = Microsoft.VisualBasic.Compatibility.VB6.Support.FontChangeBold(Rhelp.SelectionFont, Not Rhelp.SelectionFont.Bold) : KeimChng = True
                Rhelp.Focus()
            Case 4 'italic
                If Rhelp.SelectionFont IsNot Nothing Then Rhelp.SelectionFont = Microsoft.VisualBasic.Compatibility.VB6.Support.FontChangeItalic(Rhelp.SelectionFont, Not Rhelp.SelectionFont.Italic) : KeimChng = True
                Rhelp.Focus()
            Case 5 'underline
                If Rhelp.SelectionFont IsNot Nothing Then Rhelp.SelectionFont = Microsoft.VisualBasic.Compatibility.VB6.Support.FontChangeUnderline(Rhelp.SelectionFont, Not Rhelp.SelectionFont.Underline) : KeimChng = True
                Rhelp.Focus()
            Case 6
                SelColor()
            Case 7
                Exodos()
        End Select
    End Sub
    Private Sub Exodos()
        If KeimChng Then
            ' Answering Yes returns without closing, so the text can be saved first; any other
            ' answer closes the form and drops the edits.
            If MsgBox("Θέλετε να αποθηκεύσετε τις αλλαγές του κειμένου;", MsgBoxStyle.YesNo Or MsgBoxStyle.Information, "ΠΡΟΣΟΧΗ") = MsgBoxResult.Yes Then Return
        End If
        Close()
    End Sub
    Private Sub SaveFl()
        On Error GoTo L0
        ' A failed write jumps past the flag reset with no message, so the edits still count as
        ' unsaved.
        IO.File.WriteAllText(My.Application.Info.DirectoryPath & "\Help\" & HlpFlName, KeimDt.KeimRtf(Rhelp))
        KeimChng = False
L0:
        On Error GoTo 0
    End Sub

    Private Sub LoadFl()
        On Error GoTo L0
        ' When the file is missing the editor keeps its current text, yet the flag is still
        ' cleared; a load error skips the reset.
        If Dir(My.Application.Info.DirectoryPath & "\Help\" & HlpFlName, FileAttribute.Normal) <> "" Then
            Rhelp.LoadFile(My.Application.Info.DirectoryPath & "\Help\" & HlpFlName, RichTextBoxStreamType.RichText)
        End If
        KeimChng = False
L0:
        On Error GoTo 0
    End Sub

End Class
