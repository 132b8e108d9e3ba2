Public Class InterLinks
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        ' Setting MdiParent makes this form a child window inside the Main form, and showing Main
        ' makes sure that container is visible when the child opens.
        MyBase.New()
        InitializeComponent()
        Me.MdiParent = My.Forms.Main
        My.Forms.Main.Show()
    End Sub

    ''' <summary>
    ''' Each list position opens one fixed address in the browser, and an index outside 0 to 12
    ''' navigates nowhere. A navigation error shows its description and closes the form.
    ''' </summary>
    Private Sub EntEpil_SelectedIndexChanged(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles EntEpil.SelectedIndexChanged
        On Error GoTo Askhma
        Select Case EntEpil.SelectedIndex
            Case 0
                WebBr.Navigate("http://www.contoso.example")
            Case 1
                WebBr.Navigate("https://www.efka.gov.gr/")
            Case 2
                WebBr.Navigate("http://www.gsis.gr")
            Case 3
                WebBr.Navigate("http://203.0.113.10/sse/sseyear.aspx")
            Case 4
                WebBr.Navigate("https://www.contoso.example/gnwsiaki-basi-cat/forologikh-vash/")
            Case 5
                WebBr.Navigate("http://203.0.113.10/sse/osyk.aspx")
            Case 6
                WebBr.Navigate("https://www.contoso.example/gnwsiaki-basi-cat/ergatika/")
            Case 7
                WebBr.Navigate("https://www.contoso.example/gnwsiaki-basi-cat/asfalistika/")
            Case 8
                WebBr.Navigate("https://www.contoso.example/gnwsiaki-basi-cat/ergasia/")
            Case 9
                WebBr.Navigate("http://www.bing.com/maps/?v=2&lvl=18.81&dir=21.46&sty=b&trfc=1&rtp=adr.~adr.Example%20Street%201,%20Athina,%20Greece&mode=D&rtop=0~0~0~&form=LMLTCC")
            Case 10
                WebBr.Navigate("https://www.contoso.example/etairia/endeiktikoi-pelates/")
            Case 11
                WebBr.Navigate("https://www.contoso.example/epikoinonia/")
            Case 12
                WebBr.Navigate("https://www.contoso.example/nomos-105/")
        End Select
        ' Jumping past the handler keeps a successful selection from showing the message and
        ' closing the form.
        GoTo Ok
Askhma:
        MsgBox(Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
        Me.Close()
Ok:
        On Error GoTo 0
    End Sub
    Private Sub InterLinks_KeyDown(ByVal eventSender As Object, ByVal eventArgs As KeyEventArgs) Handles Me.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        If KeyCode = System.Windows.Forms.Keys.Escape Then
            eventArgs.Handled = True
            Me.Close()
        End If
    End Sub
    Private Sub Exodos()
        ' BeginInvoke queues the close, so it runs after the current key message has been handled
        ' instead of inside ProcessCmdKey.
        Me.BeginInvoke(New MethodInvoker(AddressOf Close))
    End Sub

    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        ' Returning True marks Escape as consumed before normal key routing. All other keys go to
        ' the base handling unchanged.
        If keyData = Keys.Escape Then
            ProcessCmdKey = True
            Call Exodos()
            Exit Function
        End If
        ProcessCmdKey = MyBase.ProcessCmdKey(msg, keyData)
    End Function

    Private Sub InterLinks_Load(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles MyBase.Load
        Me.Left = 25 : Me.Top = 20
        ' The window takes four fifths of Main's size. For example, a 1000 by 750 Main gives an
        ' 800 by 600 form.
        Me.Width = 4 * Main.Width / 5 : Me.Height = 4 * Main.Height / 5
        Call FixColors(Me)
        WebBr.Silent = True
        ' A non-blank InterUrl takes precedence over InterLink. Zoom links go to Shell, addresses
        ' starting with HTTP load in the browser with the list hidden, and any other text does
        ' nothing. The early exit leaves InterLink untouched.
        If Trim(InterUrl) <> "" Then
            If InStr(UCase(InterUrl), "ZOOM.US") > 0 Then
                Shell("Explorer " & Trim(InterUrl))
            Else
                If UCase(Strings.Left(InterUrl, 4)) = "HTTP" Then
                    EntEpil.Visible = False
                    WebBr.Navigate(InterUrl)
                End If
            End If
            Exit Sub
        Else
            ' The value -1 means no preset entry. It is reset after use so the next opening falls
            ' back to entry 0. Setting SelectedIndex raises SelectedIndexChanged, and that handler
            ' performs the navigation.
            If InterLink <> -1 Then
                EntEpil.SelectedIndex = InterLink
                InterLink = -1
            Else
                EntEpil.SelectedIndex = 0
            End If
        End If
    End Sub

    Private Sub InterLinks_Resize(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Me.Resize
        'Check to make sure the form is not being minimized.
        If Me.WindowState = FormWindowState.Minimized Then Exit Sub
        ' The browser fills the client area below the toolbar with a one-pixel gap. For example, a
        ' client height of 600 and a toolbar height of 25 give Top 26 and Height 574.
        WebBr.Top = Tools.Height + 1
        WebBr.Left = 0
        WebBr.Width = Me.ClientRectangle.Width
        WebBr.Height = Me.ClientRectangle.Height - Tools.Height - 1
    End Sub

    Private Sub Tools_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button5.Click, Button1.Click, Button2.Click, Button3.Click, Button4.Click
        Dim ToolBarItem As System.Windows.Forms.ToolStripItem = CType(eventSender, System.Windows.Forms.ToolStripItem)
        On Error GoTo AskWebBr
        ' The action depends on the clicked item's position in its owning strip, not on which
        ' Button it is, so reordering the toolbar changes what each button does.
        Select Case ToolBarItem.Owner.Items.IndexOf(ToolBarItem)
            Case 0
                WebBr.GoBack()
            Case 1
                WebBr.GoForward()
            Case 2
                WebBr.Refresh()
            Case 3
                WebBr.ExecWB(SHDocVw.OLECMDID.OLECMDID_PRINT, SHDocVw.OLECMDEXECOPT.OLECMDEXECOPT_PROMPTUSER, 0, 0)
            Case 4
                Close()
        End Select
        On Error GoTo 0
        Exit Sub   ' Οριο λειτουργιας του switch
AskWebBr:
        ' Failures such as going back with no history are ignored, and execution continues after
        ' the failing statement.
        Resume Next
    End Sub
End Class
