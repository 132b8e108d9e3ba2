Namespace My
    Partial Friend Class MyApplication
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.Norneto.Main
            AddHandler System.Windows.Forms.Application.Idle, AddressOf EnableForms
            KeepActiveControls(Global.Norneto.Main)
            UseWindowsGreek()
            ' Mono's system renderer, the main menu's, draws no check marks (its OnRenderItemCheck
            ' only raises the event), so the rights ticked in Ορισμός Μενού Χρηστών could not be seen.
            If ActiveControlField IsNot Nothing Then AddHandler Global.Norneto.Main.MainMnu.Renderer.RenderItemCheck, Sub(s, e) System.Windows.Forms.ControlPaint.DrawMenuGlyph(e.Graphics, e.ImageRectangle, System.Windows.Forms.MenuGlyph.Checkmark)
        End Sub

        ' ShowDialog disables the other open forms. Mono enables them again only when the dialog
        ' raises its closed events, which it does not do for a dialog that ends with Dispose()
        ' (Lbenter and the other forms that close so), so the whole program would stay disabled
        ' after the login. So the innermost modal form that is showing, or every form when none
        ' is, is enabled again (the program itself never disables a form): when idle, and when
        ' that modal form is disposed, so that its caller goes on with enabled forms (Mono's Close
        ' does nothing to a disabled form, such as Entypa's after the mail menu in its Load).
        Private Sub EnableForms(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim F, Top As System.Windows.Forms.Form
            For Each F In System.Windows.Forms.Application.OpenForms
                If F.Modal AndAlso F.Visible AndAlso F IsNot sender Then Top = F
            Next
            For Each F In System.Windows.Forms.Application.OpenForms
                If Not F.Enabled AndAlso (Top Is Nothing OrElse F Is Top) Then F.Enabled = True
            Next
            If Top Is Nothing Then Exit Sub
            RemoveHandler Top.Disposed, AddressOf EnableForms
            AddHandler Top.Disposed, AddressOf EnableForms
        End Sub

        ' Under Mono an MDI child loses its ActiveControl (the private field active_control of
        ' ContainerControl) when another child is activated, and on return gets its Activated
        ' event only while that is still empty. The forms read Me.ActiveControl in their Activated
        ' handler to know which field opened the search form or pick list (F3). So each child's
        ' control is kept when it is deactivated and put back when the child gets the focus again,
        ' just before Mono raises its Activated. .NET keeps the control and has no such field, and
        ' nothing is done there.
        Friend Shared ReadOnly ActiveControlField As System.Reflection.FieldInfo = GetType(System.Windows.Forms.ContainerControl).GetField("active_control", System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.NonPublic)
        Friend Shared ReadOnly KeptControls As New System.Collections.Generic.Dictionary(Of System.Windows.Forms.Form, System.Windows.Forms.Control)

        Friend Shared Sub KeepActiveControls(ByVal Parent As System.Windows.Forms.Form)
            If ActiveControlField Is Nothing Then Exit Sub
            For Each C As System.Windows.Forms.Control In Parent.Controls
                If TypeOf C Is System.Windows.Forms.MdiClient Then AddHandler C.ControlAdded, AddressOf ChildAdded
            Next
        End Sub

        Private Shared Sub ChildAdded(ByVal sender As Object, ByVal e As System.Windows.Forms.ControlEventArgs)
            Dim F As System.Windows.Forms.Form = CType(e.Control, System.Windows.Forms.Form)
            AddHandler F.Deactivate, Sub()
                                         If F.ActiveControl IsNot Nothing Then KeptControls(F) = F.ActiveControl
                                     End Sub
            AddHandler F.GotFocus, Sub()
                                       If F.ActiveControl Is Nothing AndAlso KeptControls.ContainsKey(F) Then ActiveControlField.SetValue(F, KeptControls(F))
                                   End Sub
            ' Mono's MDI window manager handles a child's LocationChanged through its MdiParent, which
            ' closing clears, so a child that closes in its own Load (Entypa printing without a
            ' preview) threw from Show(); a closed child's LocationChanged handlers are dropped.
            AddHandler F.FormClosed, Sub()
                                         KeptControls.Remove(F)
                                         Dim Events As System.ComponentModel.EventHandlerList = GetType(System.ComponentModel.Component).GetProperty("Events", System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.NonPublic).GetValue(F, Nothing)
                                         Dim Key As Object = GetType(System.Windows.Forms.Control).GetField("LocationChangedEvent", System.Reflection.BindingFlags.Static Or System.Reflection.BindingFlags.NonPublic).GetValue(Nothing)
                                         Events.RemoveHandler(Key, Events(Key))
                                     End Sub
        End Sub
    End Class
End Namespace
