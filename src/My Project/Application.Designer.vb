Namespace My
    Partial Friend Class MyApplication
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.Norneto.Main
            AddHandler System.Windows.Forms.Application.Idle, AddressOf EnableForms
        End Sub

        ' ShowDialog disables the other open forms. Mono enables them again only when the dialog
        ' raises its closed events, which it does not do for a dialog that ends with Dispose()
        ' (Lbenter and the other forms that close so), so the whole program would stay disabled
        ' after the login. Once no modal form is showing, the disabled forms are enabled (the
        ' program itself never disables a form).
        Private Sub EnableForms(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim F As System.Windows.Forms.Form
            For Each F In System.Windows.Forms.Application.OpenForms
                If F.Modal AndAlso F.Visible Then Exit Sub
            Next
            For Each F In System.Windows.Forms.Application.OpenForms
                If Not F.Enabled Then F.Enabled = True
            Next
        End Sub
    End Class
End Namespace
