Namespace My
    Partial Friend Class MyApplication
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.Norneto.Main
            AddHandler System.Windows.Forms.Application.Idle, AddressOf EnableForms
        End Sub

        ' ShowDialog disables the other open forms. Mono enables them again only when the dialog
        ' raises its closed events, which it does not do for a dialog that ends with Dispose()
        ' (Lbenter and the other forms that close so), so the whole program would stay disabled
        ' after the login. So the innermost modal form that is showing, or every form when none
        ' is, is enabled again (the program itself never disables a form).
        Private Sub EnableForms(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim F, Top As System.Windows.Forms.Form
            For Each F In System.Windows.Forms.Application.OpenForms
                If F.Modal AndAlso F.Visible Then Top = F
            Next
            For Each F In System.Windows.Forms.Application.OpenForms
                If Not F.Enabled AndAlso (Top Is Nothing OrElse F Is Top) Then F.Enabled = True
            Next
        End Sub
    End Class
End Namespace
