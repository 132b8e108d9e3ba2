''' <summary>
''' Docks a strip at the top-left, as wide as UserTools and MainClHei tall, colored from
''' Param.Colors(6), and passes each toolbar click's numeric Tag to ProgramMenu unless BuildUserTool
''' is set.
''' </summary>
Public Class UserBut

    Private Sub UserBut_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        Me.Top = 0
        Me.Left = 0
        Me.Width = UserTools.Width
        Me.Height = MainClHei
        Me.BackColor = System.Drawing.ColorTranslator.FromOle(Param.Colors(6))

    End Sub

    Private Sub UserTools_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles UserTools.ItemClicked

        Dim Sender As System.Windows.Forms.ToolStripItem = eventArgs.ClickedItem
        If Not BuildUserTool Then
            ' Val reads leading digits only, so a Tag of "12x" gives 12 and an empty Tag gives 0;
            ' CShort throws for values above 32767.
            Call ProgramMenu(CShort(Val(Sender.Tag)))
        End If

    End Sub
End Class
