' Handles the events of a form whose lookup fields are the three-box Ccode control array. F3,
' pressed directly or through a Find button, shows LbCompSrch as an MDI child of Main and leaves
' KeyPr at F3. On the next Activated event, a non-blank Gcode(0) goes into the active box,
' Ccode_Leave runs on it, and focus advances. KeyPr is the state the handlers share: KeyDown sets
' it, and Load resets it to zero.
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Partial Public Class CheckComp
   Inherits System.Windows.Forms.Form
#Region "Control Array Helper"
#End Region
   Private Sub Find_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Find.Click
      ' The digit is the fifth character of the sender's name, so a button named "Find1" focuses
      ' Ccode(1); only one digit is read.
      Dim Index As Short = CShort(Mid(eventSender.name, 5, 1))
      Ccode(Index).Focus()
      ' A synthetic F3 KeyDown sends the button through the same path as the key, which also sets
      ' KeyPr to F3.
      Call CheckComp_KeyDown(Me, New System.Windows.Forms.KeyEventArgs(System.Windows.Forms.Keys.F3))
   End Sub
   Private Sub CheckComp_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
      If WindowState = System.Windows.Forms.FormWindowState.Minimized Then Exit Sub
      If KeyPr = System.Windows.Forms.Keys.F3 Then
         If Microsoft.VisualBasic.Left(Me.ActiveControl.Name, 5) = "Ccode" Then
            If Trim(Gcode(0)) <> "" Then
               Me.Ccode.Item(Me.Ccode.GetIndex(Me.ActiveControl)).Text = Trim(Gcode(0))
               Ccode_Leave(Ccode.Item(Ccode.GetIndex(Me.ActiveControl)), New System.EventArgs())
            End If
            ' Focus moves from box 0 to box 1, and from any other box to box 2.
            If Me.Ccode.GetIndex(Me.ActiveControl) = 0 Then
               Me.Ccode.Item(1).Focus()
            Else
               Me.Ccode.Item(2).Focus()
            End If
         End If
      End If
      ' KeyPr is zero after Load and after Return, Up, Down or F10, so the form reopens on the
      ' first box.
      If KeyPr = 0 Then Ccode.Item(0).Focus()
   End Sub

   Private Sub ForAll_Click(ByVal sender As Object, ByVal e As System.EventArgs)
      ' Every control except buttons and controls whose names start with "Find" re-activates the
      ' form when clicked.
      If Microsoft.VisualBasic.Left(sender.Name, 4) <> "Find" And Not TypeOf sender Is System.Windows.Forms.Button Then Activate()
   End Sub
   Private Sub Frm_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Click
      Activate()
   End Sub
   Private Sub CheckComp_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
      Dim ctrls As New List(Of System.Windows.Forms.Control)
      ' Walks the tab order until GetNextControl returns Nothing, collecting each control for the
      ' shared click handler.
      Dim currentControl As System.Windows.Forms.Control = GetNextControl(Me, True)
      ctrls.Add(currentControl)
      While currentControl IsNot Nothing
         currentControl = GetNextControl(currentControl, True)
         If currentControl IsNot Nothing Then ctrls.Add(currentControl)
      End While
      For Each routine As System.Windows.Forms.Control In ctrls
         AddHandler routine.Click, AddressOf ForAll_Click
      Next
      Me.Top = VB6.TwipsToPixelsY(150)
      Me.Left = VB6.TwipsToPixelsX(160)
      ' Starting with KeyPr at zero makes Activated focus Ccode(0).
      KeyPr = 0
      CompSel = False
      Tools.Items(1).Visible = False
      Call Lbmodule.LoadPrtImages(Me, 0, ImgLst, Tools)
      Call FixColors(Me)
      CountCtrls(Me, FldCnt)
      ' Box 2 is filled to its maximum length with asterisks, so a MaxLength of 4 gives "****".
      Me.Ccode.Item(2).Text = StrDup(Me.Ccode.Item(2).MaxLength, "*")
      If Scomp <> "" Then
         Me.Ccode.Item(0).Text = Scomp
         Ccode_Leave(Ccode(0), New System.EventArgs())
         Me.Ccode.Item(1).Text = Scomp
         Ccode_Leave(Ccode(1), New System.EventArgs())
      End If
   End Sub
   Private Sub CheckComp_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
      Dim KeyCode As Short = eventArgs.KeyCode
      ' The modifier bits sit above the key code, so Shift gives 1, Ctrl 2 and Alt 4; only
      ' unmodified keys are handled.
      Dim Shift As Short = eventArgs.KeyData \ &H10000
      If Shift = 0 Then
         Select Case KeyCode
            Case System.Windows.Forms.Keys.Return
               eventArgs.Handled = True
               Call Lbmodule.KeyDown(Me, FldCnt, Me.ActiveControl.TabIndex, True)
               KeyCode = 0
            Case System.Windows.Forms.Keys.Up
               eventArgs.Handled = True
               Call Lbmodule.KeyUp(Me, FldCnt, Me.ActiveControl.TabIndex, True)
               KeyCode = 0
            Case System.Windows.Forms.Keys.Down
               eventArgs.Handled = True
               Call Lbmodule.KeyDown(Me, FldCnt, Me.ActiveControl.TabIndex, True)
               KeyCode = 0
            Case System.Windows.Forms.Keys.Escape
               eventArgs.Handled = True
               Call Exodos()
            Case System.Windows.Forms.Keys.F3
               eventArgs.Handled = True
               ' KeyCode is not cleared here, so KeyPr keeps F3 for Activated; box 2 never opens
               ' the search.
               If Microsoft.VisualBasic.Left(Me.ActiveControl.Name, 5) = "Ccode" AndAlso Ccode.GetIndex(CType(Me.ActiveControl, System.Windows.Forms.TextBox)) <= 1 Then
                  LbCompSrch.MdiParent = Main
                  LbCompSrch.Show()
               End If
            Case System.Windows.Forms.Keys.F10
               eventArgs.Handled = True
               Call PrtData()
               KeyCode = 0
         End Select
      End If
      ' Activated reads this value to tell a return from the search apart from other activations.
      KeyPr = KeyCode
   End Sub
End Class
