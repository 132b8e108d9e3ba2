''' <summary>
''' A help child window of the Main MDI form that closes on its exit button or on Escape, and brings
''' itself forward when its background or most of its controls are clicked. On load it attaches a
''' shared click handler to the controls it finds in tab order, places itself, then calls FixColors
''' and CountCtrls.
''' </summary>
Public Class KeimHlp

    Public Sub New()
        InitializeComponent()
        MdiParent = My.Forms.Main
        My.Forms.Main.Show()
    End Sub

    Private Sub ExitBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ExitBut.Click
        Me.Close()
    End Sub

    Private Sub KeimHlp_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
        ExitBut.Focus()
    End Sub

    Private Sub KeimHlp_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        ' KeyAscii 27 is Escape, which closes the form through the exit button's own handler.
        If KeyAscii = 27 Then ExitBut_Click(ExitBut, New System.EventArgs())
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then eventArgs.Handled = True
    End Sub
    Private Sub ForAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Buttons and controls whose name begins with "Find" are skipped, so clicking them does
        ' not call Activate.
        If Microsoft.VisualBasic.Left(sender.Name, 4) <> "Find" And Not TypeOf (sender) Is System.Windows.Forms.Button Then Activate()
    End Sub

    Private Sub Frm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Click
        Activate()
    End Sub

    Private Sub KeimHlp_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim C1 As Short
        Dim Li As New Collections.Generic.List(Of Control)
        Dim ctrl As Control
        ctrl = Me.GetNextControl(Me, True)
        Li.Add(ctrl)
        ' GetNextControl returns Nothing after the last control, which ends the walk.
        While Not ctrl Is Nothing
            ctrl = Me.GetNextControl(ctrl, True)
            If Not ctrl Is Nothing Then Li.Add(ctrl)
        End While
        For Each x As Control In Li
            AddHandler x.Click, AddressOf ForAll_Click
        Next x


        'Set windows to best position and size
        Me.Left = (MainClWid - Me.Width) / 3
        ' Dividing the spare height by 3 puts the form a third of the way down, above centre.
        Me.Top = (MainClHei - Me.Height) / 3
        FixColors(Me)
        CountCtrls(Me, C1)
    End Sub

End Class
